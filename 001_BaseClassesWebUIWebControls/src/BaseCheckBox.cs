using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Collections.Specialized;
using System.ComponentModel;
using System.ComponentModel.Design;

namespace BaseClasses.Web.UI.WebControls
{
    /// <summary>
    /// The BaseCheckBox is a corrected implementation of the CheckBox
    /// </summary>
    [ToolboxData("<{0}:BaseCheckBox runat=server></{0}:BaseCheckBox>")]
    [DefaultProperty("Text")]
    public class BaseCheckBox : System.Web.UI.WebControls.CheckBox, System.Web.UI.IPostBackDataHandler
    {
        #region " IPostBackDataHandler.LoadPostData implementation " 

        bool System.Web.UI.IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            return IPostBackDataHandler_LoadPostData(postDataKey, postCollection);
        }

        void System.Web.UI.IPostBackDataHandler.RaisePostDataChangedEvent()
        {
            IPostBackDataHandler_RaisePostDataChangedEvent();
        }

        /// <summary>
        /// The corrected version of this procedure in the super class.
        /// </summary>
        /// <param name="postDataKey">The server control's name from the http://host/path?querystring.</param>
        /// <param name="postCollection">The querystring NameValueCollection</param>
        /// <returns>True or False specifying whether the value of the control has changed or not.</returns>
        // This version reads the value from the posted collection under the given post data key.
        protected virtual bool IPostBackDataHandler_LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            string postedValue = postCollection[postDataKey];
            bool isChecked = (postedValue != null) ? postedValue.Length > 0 : false;
            bool changed = isChecked != this.Checked;
            this.Checked = isChecked;
            return changed;
        }
            
        /// <summary>
        /// The corrected version of this procedure in the super class. 
        /// </summary>
        protected virtual void IPostBackDataHandler_RaisePostDataChangedEvent() {
            OnCheckedChanged(System.EventArgs.Empty);
        }
        #endregion
    }
}
