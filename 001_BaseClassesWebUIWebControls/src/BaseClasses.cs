using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using BaseClasses.Data;

namespace BaseClasses
{
    /// <summary>A row of a table: its values read and written by column.</summary>
    public interface IRecord
    {
        BaseTable TableAccess { get; }
        ColumnValue GetValue(BaseColumn column);
        string GetString(BaseColumn column);
        void SetValue(ColumnValue value, BaseColumn column);
        void SetString(string value, BaseColumn column);
        /// <summary>Inserts the record into its table.</summary>
        void Create();
    }

    /// <summary>A record identified by its primary key, which can be created and saved.</summary>
    public interface IPrimaryKeyRecord : IRecord
    {
        KeyValue GetID();
        void Save();
        bool IsNewRecord { get; }
    }

    /// <summary>A control that stands for a record or a list of records on a page.</summary>
    public interface IRecordComponent
    {
        /// <summary>The name of the table the component shows.</summary>
        string TableName { get; }
    }

    /// <summary>A component that can hand out the record it holds.</summary>
    public interface IRecordSource
    {
        IRecord GetRecordData(bool readWrite);
    }

    /// <summary>Marks a class that has one shared Instance.</summary>
    public interface ISingleton { }

    /// <summary>Receives the application events that buttons raise.</summary>
    public interface IEventConsumer
    {
        void OnApplicationEvent(ApplicationEventArgs args);
    }

    /// <summary>An event a button raises, handed to the consumers registered for it or to its
    /// nearest ancestor that is an IEventConsumer.</summary>
    public class ApplicationEventArgs : EventArgs
    {
        public enum EventTypes { Click, Reset, Custom }

        public EventTypes EventType { get; set; }
        public string CustomEventName { get; set; }
        public object EventSource { get; set; }
        public string RedirectUrl { get; set; }

        private const string ConsumersKey = "BaseClasses.ApplicationEventArgs.Consumers";

        public ApplicationEventArgs(EventTypes eventType, string customEventName, object eventSource, string redirectUrl)
        {
            EventType = eventType;
            CustomEventName = customEventName;
            EventSource = eventSource;
            RedirectUrl = redirectUrl;
        }

        private static Dictionary<object, List<IEventConsumer>> Consumers
        {
            get
            {
                var items = HttpContext.Current.Items;
                var map = items[ConsumersKey] as Dictionary<object, List<IEventConsumer>>;
                if (map == null) { map = new Dictionary<object, List<IEventConsumer>>(); items[ConsumersKey] = map; }
                return map;
            }
        }

        /// <summary>Registers a consumer for the events of a source, for this request.
        /// With exclusive, it replaces those registered before.</summary>
        public static void RegisterEventConsumer(IEventConsumer consumer, object source, bool exclusive)
        {
            if (consumer == null || source == null) return;
            List<IEventConsumer> list;
            if (!Consumers.TryGetValue(source, out list) || exclusive) Consumers[source] = list = new List<IEventConsumer>();
            if (!list.Contains(consumer)) list.Add(consumer);
        }

        /// <summary>Hands the event to the consumers registered for its source (or for a control
        /// that contains it), else to the source's nearest IEventConsumer ancestor.</summary>
        public void Raise()
        {
            for (var c = EventSource as Control; c != null; c = c.Parent)
            {
                List<IEventConsumer> list;
                if (Consumers.TryGetValue(c, out list)) { foreach (var consumer in list) consumer.OnApplicationEvent(this); return; }
            }
            RaiseAbove(EventSource as Control);
        }

        /// <summary>Hands the event to the nearest IEventConsumer above a control.</summary>
        public void RaiseAbove(Control control)
        {
            for (var c = control == null ? null : control.Parent; c != null; c = c.Parent)
                if (c is IEventConsumer) { ((IEventConsumer)c).OnApplicationEvent(this); return; }
        }

        /// <summary>The consumers registered for a source in this request.</summary>
        public static IList<IEventConsumer> GetRegisteredConsumers(object source)
        {
            List<IEventConsumer> list;
            return Consumers.TryGetValue(source, out list) ? list : new List<IEventConsumer>();
        }
    }

    /// <summary>The application class that Global.asax inherits.</summary>
    public class Global : HttpApplication { }
}
