// Stand-in for AutoUpdater.NET 1.6.4: the event arguments and values that the updater passes around.
using System;

namespace AutoUpdaterDotNET
{
    public class UpdateInfoEventArgs : EventArgs
    {
        public string ChangelogURL { get; set; }
        public CheckSum CheckSum { get; set; }
        public string CurrentVersion { get; set; }
        public string DownloadURL { get; set; }
        public Exception Error { get; set; }
        public Version InstalledVersion { get; set; }
        public string InstallerArgs { get; set; }
        public bool IsUpdateAvailable { get; set; }
        public Mandatory Mandatory { get; set; }

        /// <summary>Resolves a URL of the update file against the address it was read from.</summary>
        internal static string GetURL(Uri baseUri, string url) =>
            string.IsNullOrEmpty(url) ? url : new Uri(baseUri, url).AbsoluteUri;
    }

    public class ParseUpdateInfoEventArgs : EventArgs
    {
        public ParseUpdateInfoEventArgs(string remoteData)
        {
            RemoteData = remoteData;
        }

        public string RemoteData { get; }
        public UpdateInfoEventArgs UpdateInfo { get; set; }
    }

    public class CheckSum
    {
        public string HashingAlgorithm { get; set; }
        public string Value { get; set; }
    }

    public enum Mode
    {
        Normal,
        Forced,
        ForcedDownload
    }

    public class Mandatory
    {
        public string MinimumVersion { get; set; }
        public Mode UpdateMode { get; set; }
        public bool Value { get; set; }
    }

    public class PersistedValues
    {
        public DateTime? RemindLaterAt { get; set; }
        public Version SkippedVersion { get; set; }
    }
}
