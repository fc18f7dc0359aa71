// Shows the Fakes of AutoUpdater.NET at work: each faked result next to the real one.
//   dotnet run --project 001_AutoUpdaterDotNETFakes/example
using System;
using System.IO;
using AutoUpdaterDotNET;
using AutoUpdaterDotNET.Fakes;
using Microsoft.QualityTools.Testing.Fakes;

var folder = Directory.CreateTempSubdirectory("fakes-example").FullName;

// An interface stub answering through a delegate.
IPersistenceProvider real = new JsonFilePersistenceProvider(Path.Combine(folder, "values.json"));
real.SetSkippedVersion(new Version(1, 0));
IPersistenceProvider stub = new StubIPersistenceProvider { GetSkippedVersion = () => new Version(9, 9) };
Console.WriteLine($"Stub of IPersistenceProvider.GetSkippedVersion: real {real.GetSkippedVersion()}, stub {stub.GetSkippedVersion()}");

// A partial stub: with CallBase the real member runs; a delegate replaces it.
var partial = new StubCustomAuthentication("Bearer abc") { CallBase = true };
Console.WriteLine($"Partial stub of CustomAuthentication.ToString: real {new CustomAuthentication("Bearer abc")}, CallBase {partial}");
partial.ToString01 = () => "Bearer stub";
Console.WriteLine($"Partial stub of CustomAuthentication.ToString: with its delegate {partial}");

// Shims, inside a ShimsContext: a static member and an instance member.
var update = Path.Combine(folder, "update.zip");
File.WriteAllText(update, "update");
var updateInfo = new UpdateInfoEventArgs
{
    DownloadURL = new Uri(update).AbsoluteUri,
    CheckSum = new CheckSum { HashingAlgorithm = "SHA256", Value = "not-the-hash" },
};
var auth = new BasicAuthentication("ana", "secreto");
var realDownload = AutoUpdater.DownloadUpdate(updateInfo);
var realHeader = auth.ToString();
using (ShimsContext.Create())
{
    ShimAutoUpdater.DownloadUpdateUpdateInfoEventArgs = _ => true;
    new ShimBasicAuthentication(auth) { ToString = () => "Basic shim" };
    Console.WriteLine($"Shim of static AutoUpdater.DownloadUpdate: real {realDownload}, shim {AutoUpdater.DownloadUpdate(updateInfo)}");
    Console.WriteLine($"Shim of instance BasicAuthentication.ToString: real {realHeader}, shim {auth}");
}
Console.WriteLine($"After the ShimsContext: DownloadUpdate {AutoUpdater.DownloadUpdate(updateInfo)}, ToString {auth}");
Directory.Delete(folder, true);
