using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;

namespace BaseClasses.Data
{
    /// <summary>A value of a column, null for a database NULL, with typed conversions.</summary>
    [Serializable]
    public class ColumnValue
    {
        public object Value { get; private set; }

        public ColumnValue(object value) { Value = value is DBNull ? null : value; }

        public bool IsNull { get { return Value == null; } }

        /// <summary>The value as text: blank for null, a date as its short date, a number in the
        /// current culture.</summary>
        public override string ToString()
        {
            if (Value == null) return "";
            if (Value is DateTime)
            {
                var d = (DateTime)Value;
                return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d", CultureInfo.CurrentCulture) : d.ToString("g", CultureInfo.CurrentCulture);
            }
            return Convert.ToString(Value, CultureInfo.CurrentCulture);
        }

        public DateTime ToDateTime() { return Value == null ? DateTime.MinValue : Convert.ToDateTime(Value, CultureInfo.CurrentCulture); }
        public double ToDouble() { return Value == null ? 0 : Convert.ToDouble(Value, CultureInfo.CurrentCulture); }
        public short ToInt16() { return Value == null ? (short)0 : Convert.ToInt16(Value, CultureInfo.CurrentCulture); }
        public int ToInt32() { return Value == null ? 0 : Convert.ToInt32(Value, CultureInfo.CurrentCulture); }
    }

    /// <summary>The primary key of a record: its key columns with their values.</summary>
    [Serializable]
    public class KeyValue
    {
        private readonly List<KeyValuePair<string, object>> parts = new List<KeyValuePair<string, object>>();

        public void AddElement(string columnName, object value) { parts.Add(new KeyValuePair<string, object>(columnName, value)); }

        public IList<KeyValuePair<string, object>> Elements { get { return parts; } }

        /// <summary>The key as text, as it travels in a URL: the values joined by commas.</summary>
        public override string ToString()
        {
            return string.Join(",", parts.Select(p => Convert.ToString(p.Value, CultureInfo.InvariantCulture)).ToArray());
        }
    }
}
