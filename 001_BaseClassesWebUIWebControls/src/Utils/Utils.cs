using System;
using System.Collections.Generic;
using System.Globalization;
using System.Web;
using System.Web.Security;
using System.Web.UI;

namespace BaseClasses.Utils
{
    public static class MiscUtils
    {
        /// <summary>The first control below root, depth first, with this ID.</summary>
        public static Control FindControlRecursively(Control root, string id)
        {
            if (root == null) return null;
            foreach (Control child in root.Controls)
            {
                if (child.ID == id) return child;
                var found = FindControlRecursively(child, id);
                if (found != null) return found;
            }
            return null;
        }

        /// <summary>The record components below a control, not looking inside them.</summary>
        public static IRecordComponent[] GetChildRecordComponents(Control root)
        {
            var list = new List<IRecordComponent>();
            Collect(root, list);
            return list.ToArray();
        }

        private static void Collect(Control root, List<IRecordComponent> list)
        {
            foreach (Control child in root.Controls)
            {
                if (child is IRecordComponent) list.Add((IRecordComponent)child);
                else Collect(child, list);
            }
        }

        /// <summary>The controls of a type below root, not looking inside record components.</summary>
        public static List<T> FindOwnControls<T>(Control root) where T : class
        {
            var list = new List<T>();
            foreach (Control child in root.Controls)
            {
                if (child is T) list.Add(child as T);
                if (!(child is IRecordComponent)) list.AddRange(FindOwnControls<T>(child));
            }
            return list;
        }

        /// <summary>The nearest ancestor of a type.</summary>
        public static T FindAncestor<T>(Control control) where T : class
        {
            for (var c = control == null ? null : control.Parent; c != null; c = c.Parent)
                if (c is T) return c as T;
            return null;
        }
    }

    public static class NetUtils
    {
        /// <summary>A parameter of the request's URL, decoded, or Nothing.</summary>
        public static string GetUrlParam(Page page, string name, bool decode)
        {
            return page.Request.QueryString[name];
        }
    }

    public static class StringUtils
    {
        public static string InvariantUCase(string s) { return s == null ? null : s.ToUpperInvariant(); }
        public static string InvariantLCase(string s) { return s == null ? null : s.ToLowerInvariant(); }
    }

    /// <summary>Signs users in against the forms credentials of web.config.</summary>
    public class SystemUtils
    {
        /// <summary>Set when a request's work failed and its changes should not stand.</summary>
        public bool shouldRollBackTransaction { get; set; }

        public bool SetLoginInfo(string userName, string password, ref string errMessage)
        {
#pragma warning disable 618
            if (!FormsAuthentication.Authenticate(userName, password)) return false;
#pragma warning restore 618
            FormsAuthentication.SetAuthCookie(userName, false);
            return true;
        }
    }
}
