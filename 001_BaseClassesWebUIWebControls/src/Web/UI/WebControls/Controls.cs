using System;
using System.ComponentModel;
using System.Globalization;
using System.Web.UI;
using BaseClasses.Data;

namespace BaseClasses.Web.UI.WebControls
{
    public class Literal : System.Web.UI.WebControls.Literal { }

    public class Label : System.Web.UI.WebControls.Label { }

    public class Image : System.Web.UI.WebControls.Image { }

    public class TextBox : System.Web.UI.WebControls.TextBox { }

    public class DropDownList : System.Web.UI.WebControls.DropDownList { }

    /// <summary>A link that raises its CommandName as an application event.</summary>
    public class LinkButton : System.Web.UI.WebControls.LinkButton
    {
        [DefaultValue("")]
        public string RedirectURL { get { return (string)ViewState["RedirectURL"] ?? ""; } set { ViewState["RedirectURL"] = value; } }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            new ApplicationEventArgs(ApplicationEventArgs.EventTypes.Custom, CommandName, this, RedirectURL).Raise();
        }
    }

    /// <summary>An image button that raises its CommandName as an application event.</summary>
    public class ImageButton : System.Web.UI.WebControls.ImageButton
    {
        [DefaultValue("")]
        public string RedirectURL { get { return (string)ViewState["RedirectURL"] ?? ""; } set { ViewState["RedirectURL"] = value; } }

        protected override void OnClick(System.Web.UI.ImageClickEventArgs e)
        {
            base.OnClick(e);
            new ApplicationEventArgs(ApplicationEventArgs.EventTypes.Custom, CommandName, this, RedirectURL).Raise();
        }
    }

    /// <summary>Holds a page's scroll position; it renders nothing of its own.</summary>
    public class ScrollCoordinates : Control { }

    /// <summary>Holds a page's settings; it renders nothing of its own.</summary>
    public class BasePageSettings : Control { }

    public class ValidationSummary : System.Web.UI.WebControls.ValidationSummary { }

    public class CustomValidator : System.Web.UI.WebControls.CustomValidator { }

    public class RecordControlCustomValidator : System.Web.UI.WebControls.CustomValidator { }

    /// <summary>Requires a value; enabled only where the field's column is required.</summary>
    public class RequiredFieldValidator : System.Web.UI.WebControls.RequiredFieldValidator
    {
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            var column = FieldControls.ColumnOf(NamingContainer.FindControl(ControlToValidate));
            if (column != null) Enabled = column.IsRequired;
        }
    }

    /// <summary>A validator of the text of a field control against its column. It checks on the
    /// server only: it has no client evaluation function to register.</summary>
    public abstract class FieldTextValidator : System.Web.UI.WebControls.BaseValidator
    {
        protected override bool DetermineRenderUplevel() { return false; }

        protected override bool EvaluateIsValid()
        {
            var target = NamingContainer.FindControl(ControlToValidate);
            string text = GetControlValidationValue(ControlToValidate);
            return string.IsNullOrEmpty(text) || IsValidText(text, FieldControls.ColumnOf(target));
        }

        protected abstract bool IsValidText(string text, BaseColumn column);
    }

    /// <summary>The text is no longer than the column allows.</summary>
    public class TextBoxMaxLengthValidator : FieldTextValidator
    {
        protected override bool IsValidText(string text, BaseColumn column)
        {
            return !(column is StringColumn) || column.Length <= 0 || text.Length <= column.Length;
        }
    }

    /// <summary>The text parses as the column's type.</summary>
    public class FieldValueValidator : FieldTextValidator
    {
        protected override bool IsValidText(string text, BaseColumn column) { return column == null || column.IsValidText(text); }
    }

    /// <summary>The text is a number.</summary>
    public class NumberValidator : FieldTextValidator
    {
        protected override bool IsValidText(string text, BaseColumn column)
        {
            double d;
            return double.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, out d);
        }
    }
}
