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
    /// The BaseRadioButton is a corrected implementation of the RadioButton
    /// </summary>
    [ToolboxData("<{0}:BaseRadioButton runat=server></{0}:BaseRadioButton>")]
    [DefaultProperty("Text")]
    public class BaseRadioButton : System.Web.UI.WebControls.RadioButton, System.Web.UI.IPostBackDataHandler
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
        // This version disregards the post data key and looks up the group name,
        // prefixed with the naming container part of the UniqueID, or the UniqueID itself
        // where no group name is set.
        // We specifically scan for the radiobutton with the "user" name, that is,
        // the value that was assigned in the "value" attribute of the control.
        protected virtual bool IPostBackDataHandler_LoadPostData(string postDataKey, NameValueCollection postCollection) {
            string groupId      = UniqueGroupName;
            string searchString = postCollection[groupId];
            bool changed       = false;
            
            // Safeguard for null entries:
            if ( (searchString != null) && searchString.Equals(ValueAttribute) ) {
                if ( !this.Checked ) {
                    this.Checked = true;
                    changed = true;
                }
            } else if ( this.Checked ) {
                this.Checked = false;
            }
            return changed;
        }

        /// <summary>
        /// The corrected version of this procedure in the super class. 
        /// </summary>
        protected virtual void IPostBackDataHandler_RaisePostDataChangedEvent() {
            this.OnCheckedChanged(System.EventArgs.Empty);
        }
        #endregion

        #region " Private properties "
        private string UniqueGroupName {
            get {
                string groupId = GroupName;

                string uniqueId = UniqueID;
                if (string.IsNullOrEmpty(groupId)) return uniqueId;
                int index = uniqueId.LastIndexOf(IdSeparator);
                if (index >= 0) {
                    groupId = uniqueId.Substring(0, index+1) + groupId;
                }
                            
                return groupId;
            }
        }
    
        private string ValueAttribute {
            get {
                string val = Attributes["value"];                
                // Assume the developer is using the ID
                if ( val == null ) {
                    if (ID != null)
                        val = ID;
                    else
                        val = UniqueID;
                }
                return val;
            }
        }
        #endregion

    }
    
    
}
