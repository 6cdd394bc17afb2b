using System.Configuration;
using System.Web;

namespace BaseClasses.Configuration
{
    /// <summary>The application's settings from web.config's appSettings.</summary>
    public class ApplicationSettings
    {
        public static ApplicationSettings Current { get { return new ApplicationSettings(); } }

        public string SignInPageUrl { get { return Url("SignInPageUrl"); } }

        /// <summary>Where RedirectBack goes when there is no page to go back to.</summary>
        public string DefaultPageUrl { get { return Url("DefaultPageUrl"); } }

        private static string Url(string key)
        {
            string url = ConfigurationManager.AppSettings[key];
            return url != null && url.StartsWith("~") ? VirtualPathUtility.ToAbsolute(url) : url;
        }
    }
}
