// Stand-in for WebDriverManager 2.17.6: the real package asks Google's and GitHub's servers for the
// driver version, which these machines cannot reach. Only the members the program calls are here.
// SetUpDriver finds the driver already installed on this machine instead of downloading one.
using System;
using System.IO;
using System.Linq;
using WebDriverManager.DriverConfigs;
using WebDriverManager.Helpers;

namespace WebDriverManager
{
    public class DriverManager
    {
        /// <summary>
        /// Finds the config's driver binary on PATH, puts its folder first on PATH and returns its
        /// path; throws when it is not installed, as the real one throws when it cannot download.
        /// </summary>
        public string SetUpDriver(IDriverConfig config, string version = VersionResolveStrategy.Latest,
            Architecture architecture = Architecture.Auto)
        {
            var path = Environment.GetEnvironmentVariable("PATH") ?? "";
            var binary = path.Split(Path.PathSeparator, StringSplitOptions.RemoveEmptyEntries)
                .Select(folder => Path.Combine(folder, config.GetBinaryName()))
                .FirstOrDefault(File.Exists);
            if (binary == null)
                throw new FileNotFoundException($"{config.GetName()}: {config.GetBinaryName()} is not installed");
            var folderOfBinary = Path.GetDirectoryName(binary);
            Environment.SetEnvironmentVariable("PATH", folderOfBinary + Path.PathSeparator + path);
            return binary;
        }
    }
}

namespace WebDriverManager.DriverConfigs
{
    public interface IDriverConfig
    {
        string GetName();
        string GetBinaryName();
    }
}

namespace WebDriverManager.DriverConfigs.Impl
{
    public class ChromeConfig : IDriverConfig
    {
        public string GetName() => "Chrome";
        public string GetBinaryName() => OperatingSystem.IsWindows() ? "chromedriver.exe" : "chromedriver";
    }

    public class FirefoxConfig : IDriverConfig
    {
        public string GetName() => "Firefox";
        public string GetBinaryName() => OperatingSystem.IsWindows() ? "geckodriver.exe" : "geckodriver";
    }
}

namespace WebDriverManager.Helpers
{
    public enum Architecture { Auto, X32, X64 }

    public static class VersionResolveStrategy
    {
        public const string Latest = "Latest";
    }
}
