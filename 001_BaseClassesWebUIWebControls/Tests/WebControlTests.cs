/*
 * Tests what the library's check box and radio buttons report after LoadPostData reads a simulated
 * posted form. Each control sits inside a Row, which is a naming container, so its UniqueID
 * carries the row's ID before a '$' ("row$box"). The posted keys and values show which form field
 * each control reads, and what value means it is checked.
 */
using System.Collections.Specialized;
using System.Web.UI;
using BaseClasses.Web.UI.WebControls;
using Xunit;

namespace BaseClasses.Tests
{
    /// <summary>What the library's check box and radio buttons read from a posted form.</summary>
    public class WebControlTests
    {
        /// <summary>
        /// INamingContainer makes the UniqueID of each child start with this row's ID.
        /// </summary>
        private class Row : Control, INamingContainer { }

        /// <summary>
        /// The row joins the container before the control joins the row, so the control's UniqueID
        /// includes both prefixes.
        /// </summary>
        private static T InRow<T>(Control container, string rowId, T control) where T : Control
        {
            var row = new Row { ID = rowId };
            container.Controls.Add(row);
            row.Controls.Add(control);
            return control;
        }

        private static bool Load(Control control, NameValueCollection posted)
        {
            // LoadPostData's result says whether the control's state changed.
            return ((IPostBackDataHandler)control).LoadPostData(control.UniqueID, posted);
        }

        [Fact]
        public void CheckBoxIsCheckedOnlyWhileItsKeyIsPosted()
        {
            var page = new Page();
            var box = InRow(page, "row", new BaseCheckBox { ID = "box" });
            // The key "row$box" is the box's UniqueID; true means the box went from unchecked to
            // checked.
            Assert.True(Load(box, new NameValueCollection { { "row$box", "on" } }));
            Assert.True(box.Checked);
            // An unchecked box posts nothing, so an empty form unchecks it, and that also counts
            // as a change.
            Assert.True(Load(box, new NameValueCollection()));
            Assert.False(box.Checked);
        }

        [Fact]
        public void RadioButtonReadsItsGroupWithinItsNamingContainer()
        {
            var page = new Page();
            var a = InRow(page, "row", new BaseRadioButton { ID = "a", GroupName = "g" });
            var b = new BaseRadioButton { ID = "b", GroupName = "g" };
            a.Parent.Controls.Add(b);
            // Both buttons share the row, so the group is read from the row's prefix plus the
            // GroupName, and its value is the checked button's ID.
            var posted = new NameValueCollection { { "row$g", "b" } };
            // a was unchecked and stays unchecked, so no change is reported.
            Assert.False(Load(a, posted));
            Assert.True(Load(b, posted));
            Assert.False(a.Checked);
            Assert.True(b.Checked);

            // A button without a GroupName is read under its own UniqueID ("other$c"), with its ID
            // as the value.
            var single = InRow(page, "other", new BaseRadioButton { ID = "c" });
            Assert.True(Load(single, new NameValueCollection { { single.UniqueID, "c" } }));
            Assert.True(single.Checked);
        }

        [Fact]
        public void TableRadioButtonsShareOneGroupAcrossRows()
        {
            var page = new Page();
            var table = new TableControl { ID = "table" };
            page.Controls.Add(table);
            var first = InRow(table, "r0", new TableControlRadioButton { ID = "sel" });
            var second = InRow(table, "r1", new TableControlRadioButton { ID = "sel" });
            // Both rows read one key, the table's UniqueID plus "$Selection". Its value is the
            // chosen button's full UniqueID ("table$r1$sel"), because both buttons share the ID
            // "sel".
            var posted = new NameValueCollection { { "table$Selection", second.UniqueID } };
            Load(first, posted);
            Load(second, posted);
            Assert.False(first.Checked);
            Assert.True(second.Checked);
        }
    }
}
