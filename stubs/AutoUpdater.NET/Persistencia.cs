// Stand-in for AutoUpdater.NET 1.6.4: where the user's "remind later" and "skip" choices are kept.
using System;
using System.IO;
using System.Text.Json;

namespace AutoUpdaterDotNET
{
    public interface IPersistenceProvider
    {
        DateTime? GetRemindLater();
        Version GetSkippedVersion();
        void SetRemindLater(DateTime? remindLaterAt);
        void SetSkippedVersion(Version version);
    }

    /// <summary>Keeps the values in a JSON file, read when created and written on every change.</summary>
    public class JsonFilePersistenceProvider : IPersistenceProvider
    {
        public JsonFilePersistenceProvider(string jsonPath)
        {
            FileName = jsonPath;
            ReadFile();
        }

        public string FileName { get; set; }
        public PersistedValues PersistedValues { get; set; }

        public void ReadFile()
        {
            PersistedValues = File.Exists(FileName)
                ? JsonSerializer.Deserialize<PersistedValues>(File.ReadAllText(FileName))
                : new PersistedValues();
        }

        private void Save() => File.WriteAllText(FileName, JsonSerializer.Serialize(PersistedValues));

        public DateTime? GetRemindLater() => PersistedValues.RemindLaterAt;

        public Version GetSkippedVersion() => PersistedValues.SkippedVersion;

        public void SetRemindLater(DateTime? remindLaterAt)
        {
            PersistedValues.RemindLaterAt = remindLaterAt;
            Save();
        }

        public void SetSkippedVersion(Version version)
        {
            PersistedValues.SkippedVersion = version;
            Save();
        }
    }

    /// <summary>The Windows registry key under which the values would be kept.</summary>
    public class RegistryPersistenceProvider
    {
        private readonly string _registryLocation;

        public RegistryPersistenceProvider(string registryLocation)
        {
            _registryLocation = registryLocation;
        }
    }
}
