using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text.RegularExpressions;

namespace BaseClasses.Data
{
    /// <summary>A column of a table definition: its names, its type and how its values are
    /// parsed from text, shown and stored.</summary>
    public abstract class BaseColumn
    {
        public string Name { get; set; }
        public string InternalName { get; set; }
        public string UIName { get; set; }
        public string DBType { get; set; }
        public int Length { get; set; }
        public bool IsPrimaryKey { get; set; }
        public bool IsIdentity { get; set; }
        public bool IsRequired { get; set; }

        /// <summary>The name callers use in where clauses: the column's database name.</summary>
        public string UniqueName { get { return Name; } }

        /// <summary>Parses text as this column's type; blank text is a null value.
        /// Throws FormatException for text that is not of the type.</summary>
        public ColumnValue Parse(string text)
        {
            if (text == null || text.Trim().Length == 0) return new ColumnValue(null);
            return new ColumnValue(ParseText(text.Trim()));
        }

        protected virtual object ParseText(string text) { return text; }

        /// <summary>Brings a value set in code (a string, a number, a date) to this column's type.</summary>
        public ColumnValue Convert(ColumnValue value)
        {
            if (value == null || value.IsNull) return new ColumnValue(null);
            if (value.Value is string) return Parse((string)value.Value);
            return new ColumnValue(ConvertValue(value.Value));
        }

        protected virtual object ConvertValue(object value) { return System.Convert.ToString(value, CultureInfo.CurrentCulture); }

        /// <summary>The text a page shows for a value of this column.</summary>
        public virtual string ToDisplayString(ColumnValue value) { return value == null ? "" : value.ToString(); }

        /// <summary>Whether a text would parse as this column's type.</summary>
        public bool IsValidText(string text)
        {
            try { Parse(text); return true; }
            catch (FormatException) { return false; }
            catch (OverflowException) { return false; }
        }

        /// <summary>The value as the database stores it.</summary>
        public virtual object ToDatabase(ColumnValue value) { return value == null || value.IsNull ? DBNull.Value : value.Value; }

        /// <summary>A value read from the database, in this column's type.</summary>
        public ColumnValue FromDatabase(object value)
        {
            if (value == null || value is DBNull) return new ColumnValue(null);
            return value is string ? Parse((string)value) : new ColumnValue(ConvertValue(value));
        }
    }

    public class StringColumn : BaseColumn
    {
        protected override object ParseText(string text) { return text; }
    }

    /// <summary>A very large string column.</summary>
    public class ClobColumn : StringColumn { }

    public class NumberColumn : BaseColumn
    {
        protected override object ParseText(string text)
        {
            return double.Parse(text, NumberStyles.Number, CultureInfo.CurrentCulture);
        }

        protected override object ConvertValue(object value) { return System.Convert.ToDouble(value, CultureInfo.InvariantCulture); }
    }

    public class DateColumn : BaseColumn
    {
        private const string StoredFormat = "yyyy-MM-dd HH:mm:ss";

        protected override object ParseText(string text)
        {
            DateTime d;
            if (DateTime.TryParseExact(text, StoredFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)) return d;
            return DateTime.Parse(text, CultureInfo.CurrentCulture);
        }

        protected override object ConvertValue(object value) { return System.Convert.ToDateTime(value, CultureInfo.CurrentCulture); }

        public override object ToDatabase(ColumnValue value)
        {
            return value == null || value.IsNull ? (object)DBNull.Value : value.ToDateTime().ToString(StoredFormat, CultureInfo.InvariantCulture);
        }
    }

    /// <summary>A string column whose text must match a pattern.</summary>
    public abstract class PatternStringColumn : StringColumn
    {
        protected abstract string Pattern { get; }

        protected override object ParseText(string text)
        {
            if (!Regex.IsMatch(text, Pattern, RegexOptions.IgnoreCase)) throw new FormatException("'" + text + "' is not a valid " + UIName + ".");
            return text;
        }
    }

    public class EmailColumn : PatternStringColumn
    {
        protected override string Pattern { get { return @"^[^@\s]+@[^@\s]+\.[^@\s]+$"; } }
    }

    public class UrlColumn : PatternStringColumn
    {
        protected override string Pattern { get { return @"^(https?://)?[^\s/]+\.[^\s]+$"; } }
    }

    public class UsaStateColumn : PatternStringColumn
    {
        protected override string Pattern
        {
            get { return "^(AL|AK|AZ|AR|CA|CO|CT|DE|DC|FL|GA|HI|ID|IL|IN|IA|KS|KY|LA|ME|MD|MA|MI|MN|MS|MO|MT|NE|NV|NH|NJ|NM|NY|NC|ND|OH|OK|OR|PA|RI|SC|SD|TN|TX|UT|VT|VA|WA|WV|WI|WY)$"; }
        }
    }

    public class UsaZipCodeColumn : PatternStringColumn
    {
        protected override string Pattern { get { return @"^\d{5}(-\d{4})?$"; } }
    }

    /// <summary>The columns of a table in their definition's order.</summary>
    public class ColumnList : List<BaseColumn>
    {
        /// <summary>Finds a column by its name, internal name or UI name, ignoring case.</summary>
        public BaseColumn GetByAnyName(string name)
        {
            return Find(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)
                || string.Equals(c.InternalName, name, StringComparison.OrdinalIgnoreCase)
                || string.Equals(c.UIName, name, StringComparison.OrdinalIgnoreCase));
        }
    }
}
