// Stand-in for AutoUpdater.NET 1.6.4 (not served by any registry here): only the members that the
// Fakes files in 001_AutoUpdaterDotNETFakes use, each doing the plain work its name says. What the
// library would show in a window is written to the console.
using System;
using System.IO;
using System.Net;
using System.Net.Cache;
using System.Reflection;
using System.Threading;
using System.Xml.Linq;

namespace AutoUpdaterDotNET
{
    /// <summary>Checks an update file (XML: item/version, url, changelog, mandatory, checksum) and downloads the update.</summary>
    public static class AutoUpdater
    {
        public delegate void ApplicationExitEventHandler();
        public delegate void CheckForUpdateEventHandler(UpdateInfoEventArgs args);
        public delegate void ParseUpdateInfoHandler(ParseUpdateInfoEventArgs args);

        public static event ApplicationExitEventHandler ApplicationExitEvent;
        public static event CheckForUpdateEventHandler CheckForUpdateEvent;
        public static event ParseUpdateInfoHandler ParseUpdateInfoEvent;

        private static readonly string DownloadFolder;
        private static string _appCast;
        private static IAuthentication _authentication;
        private static Assembly _assembly;
        private static Timer _remindLaterTimer;

        static AutoUpdater()
        {
            DownloadFolder = Path.Combine(Path.GetTempPath(), "AutoUpdater.NET");
        }

        public static void Start(Assembly myAssembly = null) => Start(_appCast, myAssembly);

        public static void Start(string appCast, Assembly myAssembly = null) => Start(appCast, null, myAssembly);

        public static void Start(string appCast, NetworkCredential ftpCredentials, Assembly myAssembly = null)
        {
            _appCast = appCast;
            _authentication = ftpCredentials == null ? null : new NetworkAuthentication(ftpCredentials.UserName, ftpCredentials.Password);
            _assembly = myAssembly ?? Assembly.GetEntryAssembly();
            // The check runs synchronously on the caller's thread here, unlike the library, which
            // by default runs it on a background worker before handing the result on.
            StartUpdate(CheckUpdate(_assembly));
        }

        /// <summary>Returns the UpdateInfoEventArgs read from the update file, or the Exception that stopped the check.</summary>
        private static object CheckUpdate(Assembly mainAssembly)
        {
            try
            {
                var uri = new Uri(_appCast);
                using var client = GetWebClient(uri, _authentication);
                var remoteData = client.DownloadStringTaskAsync(uri).GetAwaiter().GetResult();
                UpdateInfoEventArgs args;
                if (ParseUpdateInfoEvent != null)
                {
                    var parseArgs = new ParseUpdateInfoEventArgs(remoteData);
                    ParseUpdateInfoEvent(parseArgs);
                    args = parseArgs.UpdateInfo;
                }
                else
                {
                    var item = XDocument.Parse(remoteData).Root;
                    var baseUri = client.ResponseUri ?? uri;
                    args = new UpdateInfoEventArgs
                    {
                        CurrentVersion = (string)item.Element("version"),
                        DownloadURL = UpdateInfoEventArgs.GetURL(baseUri, (string)item.Element("url")),
                        ChangelogURL = UpdateInfoEventArgs.GetURL(baseUri, (string)item.Element("changelog")),
                        Mandatory = new Mandatory { Value = (bool?)item.Element("mandatory") ?? false },
                    };
                    var checksum = item.Element("checksum");
                    if (checksum != null)
                        args.CheckSum = new CheckSum { Value = checksum.Value, HashingAlgorithm = (string)checksum.Attribute("algorithm") ?? "MD5" };
                }
                args.InstalledVersion = mainAssembly.GetName().Version;
                args.IsUpdateAvailable = Version.TryParse(args.CurrentVersion, out var current) && current > args.InstalledVersion;
                return args;
            }
            catch (Exception exception)
            {
                return exception;
            }
        }

        /// <summary>Hands the check's result to CheckForUpdateEvent, or shows it; true when an update is available.</summary>
        private static bool StartUpdate(object result)
        {
            var args = result as UpdateInfoEventArgs ?? new UpdateInfoEventArgs { Error = (Exception)result };
            if (CheckForUpdateEvent != null)
                CheckForUpdateEvent(args);
            else if (args.Error != null)
                ShowError(args.Error);
            else if (args.IsUpdateAvailable)
                ShowUpdateForm(args);
            else
                Console.WriteLine($"No update is available: {args.InstalledVersion} is the latest version.");
            return args.IsUpdateAvailable;
        }

        public static void ShowUpdateForm(UpdateInfoEventArgs args)
        {
            Console.WriteLine($"A new version {args.CurrentVersion} is available (installed: {args.InstalledVersion}).");
            if (!string.IsNullOrEmpty(args.ChangelogURL))
                Console.WriteLine($"Changes: {args.ChangelogURL}");
            Console.WriteLine($"Download: {args.DownloadURL}");
        }

        /// <summary>Downloads the update next to the other downloads and checks its checksum; false when it does not match.</summary>
        public static bool DownloadUpdate(UpdateInfoEventArgs args)
        {
            // The file is fetched directly, with no window, unlike the library, which shows its
            // download dialog and returns whether that dialog closed with OK.
            var uri = new Uri(args.DownloadURL);
            Directory.CreateDirectory(DownloadFolder);
            var file = Path.Combine(DownloadFolder, Path.GetFileName(uri.LocalPath));
            using (var client = GetWebClient(uri, _authentication))
                client.DownloadFileTaskAsync(uri, file).GetAwaiter().GetResult();
            if (args.CheckSum == null)
                return true;
            using var algorithm = (System.Security.Cryptography.HashAlgorithm)System.Security.Cryptography.CryptoConfig.CreateFromName(args.CheckSum.HashingAlgorithm);
            using var stream = File.OpenRead(file);
            var hash = Convert.ToHexString(algorithm.ComputeHash(stream));
            if (hash.Equals(args.CheckSum.Value, StringComparison.OrdinalIgnoreCase))
                return true;
            File.Delete(file);
            return false;
        }

        private static void Exit()
        {
            if (ApplicationExitEvent != null)
                ApplicationExitEvent();
            else
                Environment.Exit(0);
        }

        private static Attribute GetAttribute(Assembly assembly, Type attributeType) =>
            Attribute.GetCustomAttribute(assembly, attributeType);

        private static string GetUserAgent()
        {
            var product = (AssemblyProductAttribute)GetAttribute(_assembly ?? typeof(AutoUpdater).Assembly, typeof(AssemblyProductAttribute));
            return $"AutoUpdater.NET ({product?.Product ?? "unknown"})";
        }

        private static MyWebClient GetWebClient(Uri uri, IAuthentication basicAuthentication)
        {
            var webClient = new MyWebClient { CachePolicy = new RequestCachePolicy(RequestCacheLevel.NoCacheNoStore) };
            webClient.Headers[HttpRequestHeader.UserAgent] = GetUserAgent();
            basicAuthentication?.Apply(ref webClient);
            return webClient;
        }

        /// <summary>Checks again at the given time.</summary>
        private static void SetTimer(DateTime remindLater)
        {
            _remindLaterTimer?.Dispose();
            var due = remindLater - DateTime.Now;
            _remindLaterTimer = new Timer(_ => Start(_appCast, _assembly), null, due < TimeSpan.Zero ? TimeSpan.Zero : due, Timeout.InfiniteTimeSpan);
        }

        private static void ShowError(Exception exception) =>
            Console.WriteLine($"Update check failed: {exception.Message}");
    }
}
