/*
 * Checks the generated Shim types against ShimRuntime's process-wide detours: each test opens a
 * ShimsContext, sets shims through generated setters, calls the real AutoUpdater.NET members and
 * asserts that the shim's answer took their place. Several tests call the member again after the
 * using block, because disposing the context must undo every detour and behaviour. The tests share
 * no objects, only ShimRuntime's static tables, which closing a context clears. Setting a shim
 * outside a context, or on a member with no body, must fail.
 */
using System;
using AutoUpdaterDotNET;
using AutoUpdaterDotNET.Fakes;
using Microsoft.QualityTools.Testing.Fakes;
using Microsoft.QualityTools.Testing.Fakes.Shims;
using Xunit;

// Shims detour members for the whole process: no two tests may set them at once.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace AutoUpdater.NET.Fakes.Tests
{
    /// <summary>The generated Shim types over the Fakes stand-in's Harmony detours.</summary>
    public class ShimTests
    {
        [Fact]
        public void StaticShimReplacesTheMemberUntilTheContextIsDisposed()
        {
            // Nothing is expected to answer on port 9 of the loopback address, so the real
            // download fails once the shim is gone.
            var args = new UpdateInfoEventArgs { DownloadURL = "http://127.0.0.1:9/no-hay-nada.zip" };
            using (ShimsContext.Create())
            {
                // The shim returns true only for the very args object passed in, so the assertion
                // also proves the argument reaches the shim unchanged.
                ShimAutoUpdater.DownloadUpdateUpdateInfoEventArgs = received => ReferenceEquals(received, args);
                Assert.True(AutoUpdaterDotNET.AutoUpdater.DownloadUpdate(args));
            }

            // After disposal the real DownloadUpdate runs and its failed download throws.
            // ThrowsAny accepts whatever exception type the WebClient failure produces.
            Assert.ThrowsAny<Exception>(() => AutoUpdaterDotNET.AutoUpdater.DownloadUpdate(args));
        }

        [Fact]
        public void PerInstanceShimWinsOverAllInstances()
        {
            var plain = new Mandatory();
            var shimmed = new Mandatory();
            using (ShimsContext.Create())
            {
                // plain has no per-instance shim, so Dispatch falls back to this AllInstances
                // delegate.
                ShimMandatory.AllInstances.MinimumVersionGet = _ => "todas";
                // Wrapping shimmed registers a per-instance shim keyed by that reference. Dispatch
                // looks that shim up before AllInstances, so it wins even though AllInstances also
                // matches.
                new ShimMandatory(shimmed) { MinimumVersionGet = () => "una" };

                Assert.Equal("todas", plain.MinimumVersion);
                Assert.Equal("una", shimmed.MinimumVersion);
            }

            // With the detours removed, the real getter runs and returns the value that was never
            // set, null.
            Assert.Null(shimmed.MinimumVersion);
        }

        [Fact]
        public void ConstructorShimRunsInsteadOfTheConstructor()
        {
            using (ShimsContext.Create())
            {
                // The shim runs in place of the constructor body, so Password is never assigned.
                // The per-instance UsernameGet gives the upper-cased user name instead.
                ShimNetworkAuthentication.ConstructorStringString = (auth, user, password) =>
                    new ShimNetworkAuthentication(auth) { UsernameGet = () => user.ToUpperInvariant() };

                var client = new MyWebClient();
                // Apply itself is not shimmed, so it runs and reads the shimmed Username getter.
                new NetworkAuthentication("ana", "secreto").Apply(ref client);

                Assert.Equal("ANA", ((System.Net.NetworkCredential)client.Credentials).UserName);
                // Password was never assigned, and the test expects the credential to report it as
                // empty.
                Assert.Empty(((System.Net.NetworkCredential)client.Credentials).Password);
            }
        }

        [Fact]
        public void ApplyShimReplacesTheWebClient()
        {
            var replacement = new MyWebClient();
            var client = new MyWebClient();
            using (ShimsContext.Create())
            {
                // Assigning the ref parameter is how the shim hands back its client.
                ShimBasicAuthentication.AllInstances.ApplyMyWebClientRef = (BasicAuthentication auth, ref MyWebClient webClient) => webClient = replacement;
                new BasicAuthentication("ana", "secreto").Apply(ref client);
            }

            // The replacement was written through the ref inside the context, so it is still there
            // after disposal.
            Assert.Same(replacement, client);
        }

        [Fact]
        public void NotImplementedBehaviourThrowsForMembersWithoutShim()
        {
            var checkSum = new CheckSum { Value = "abc" };
            using (ShimsContext.Create())
            {
                // Every member of CheckSum that has no shim now throws
                // ShimNotImplementedException. The behaviour is attached inside the context,
                // because AttachBehavior requires one.
                ShimCheckSum.BehaveAsNotImplemented();
                // Dispatch runs a matching shim before it looks at the behaviour, so this getter
                // answers instead of throwing.
                new ShimCheckSum(checkSum) { ValueGet = () => "shim" };

                Assert.Equal("shim", checkSum.Value);
                Assert.Throws<ShimNotImplementedException>(() => checkSum.HashingAlgorithm);

                ShimCheckSum.BehaveAsCurrent();
                // With the current behaviour, members without a shim run their bodies again, and
                // HashingAlgorithm was never set.
                Assert.Null(checkSum.HashingAlgorithm);
            }
        }

        [Fact]
        public void BindRoutesTheInterfaceToTheTarget()
        {
            var auth = new BasicAuthentication("ana", "secreto");
            var client = new MyWebClient();
            var target = new StubIAuthentication { ApplyMyWebClientRef = (ref MyWebClient webClient) => webClient.Headers["X-Bind"] = "si" };
            using (ShimsContext.Create())
            {
                // Bind maps each IAuthentication method of this one instance to the same method on
                // target.
                new ShimBasicAuthentication(auth).Bind(target);
                auth.Apply(ref client);
            }

            Assert.Equal("si", client.Headers["X-Bind"]);
            // The header stays unset because BasicAuthentication's own Apply, which writes
            // Authorization, never ran.
            Assert.Null(client.Headers["Authorization"]);
        }

        [Fact]
        public void ShimThatCannotBeSetThrows()
        {
            // Outside a context the setter throws before registering anything, so the real getter
            // still returns false.
            Assert.Throws<InvalidOperationException>(() => ShimMandatory.AllInstances.ValueGet = _ => true);
            Assert.False(new Mandatory().Value);

            using (ShimsContext.Create())
            {
                // A delegate's Invoke is implemented by the runtime and has no body to detour. The
                // nested type's full name ends in ApplicationExitEventHandler, which is why the
                // message holds that text.
                var error = Assert.Throws<NotSupportedException>(() =>
                    AutoUpdaterDotNET.Fakes.ShimAutoUpdater.ShimApplicationExitEventHandler.AllInstances.Invoke = _ => { });
                Assert.Contains("ApplicationExitEventHandler.Invoke", error.Message);
            }
        }
    }
}
