using System;
using System.Collections.Generic;
using System.Web.SessionState;
using BaseClasses.Configuration;
using BaseClasses.Data;
using BaseClasses.Utils;

namespace BaseClasses.Web.UI
{
    /// <summary>The base of the application's pages: the tables of its record components, the
    /// navigation history in the session, and the events no control consumed.</summary>
    public class BasePage : System.Web.UI.Page, IRequiresSessionState, IEventConsumer
    {
        private const string HistoryKey = "BaseClasses.NavigationHistory";

        /// <summary>Raised for an application event that reached the page.</summary>
        public event Action<ApplicationEventArgs> ApplicationEvent;

        public virtual void OnApplicationEvent(ApplicationEventArgs args)
        {
            if (ApplicationEvent != null) ApplicationEvent(args);
        }

        /// <summary>The table a record component shows, by its table name.</summary>
        public virtual BaseTable GetTable(IRecordComponent requester)
        {
            return BaseTable.CreateInstance(requester.TableName);
        }

        protected override void OnLoad(EventArgs e)
        {
            if (!IsPostBack) UpdateSessionNavigationHistory();
            base.OnLoad(e);
        }

        private List<string> History
        {
            get
            {
                if (Session == null) return new List<string>();
                var history = Session[HistoryKey] as List<string>;
                if (history == null) Session[HistoryKey] = history = new List<string>();
                return history;
            }
        }

        /// <summary>Adds the current URL to the history; a URL visited before cuts the history back to it.</summary>
        protected virtual void UpdateSessionNavigationHistory()
        {
            var history = History;
            int index = history.LastIndexOf(Request.RawUrl);
            if (index >= 0) history.RemoveRange(index + 1, history.Count - index - 1);
            else history.Add(Request.RawUrl);
        }

        public void RemoveCurrentRequestFromSessionNavigationHistory()
        {
            var history = History;
            int index = history.LastIndexOf(Request.RawUrl);
            if (index >= 0) history.RemoveAt(index);
        }

        /// <summary>Goes to the page visited before this one, else to the default page.</summary>
        public void RedirectBack(bool endResponse)
        {
            var history = History;
            int index = history.LastIndexOf(Request.RawUrl);
            if (index < 0) index = history.Count;
            Response.Redirect(index > 0 ? history[index - 1] : ApplicationSettings.Current.DefaultPageUrl, endResponse);
        }
    }

    /// <summary>The base of the application's user controls.</summary>
    public class BaseUserControl : System.Web.UI.UserControl
    {
        private SystemUtils systemUtils;

        public SystemUtils SystemUtils { get { return systemUtils ?? (systemUtils = new SystemUtils()); } }
    }
}
