using System.Web;

namespace BaseClasses.Web
{
    /// <summary>Writes script for a page.</summary>
    public static class AspxTextWriter
    {
        /// <summary>A JavaScript string literal, quoted and escaped.</summary>
        public static string CreateJScriptStringLiteral(string value)
        {
            return HttpUtility.JavaScriptStringEncode(value ?? "", true);
        }

        public static string CreateJScriptBlock(string code)
        {
            return "<script type=\"text/javascript\">\n" + code + "\n</script>\n";
        }
    }
}
