/*
 * Checks the generated Stub types: an interface stub answers through delegates and reports each
 * call to its observer, and InstanceBehavior decides what a member without a delegate does.
 * Partial stubs of AutoUpdater.NET classes run the real member only with CallBase, and a delegate
 * takes precedence over both.
 */
using System;
using System.ComponentModel;
using AutoUpdaterDotNET;
using AutoUpdaterDotNET.Fakes;
using Microsoft.QualityTools.Testing.Fakes.Stubs;
using Xunit;

namespace AutoUpdater.NET.Fakes.Tests
{
    /// <summary>The generated Stub types over the Fakes stand-in's behaviours and observers.</summary>
    public class StubTests
    {
        [Fact]
        public void InterfaceStubAnswersThroughItsDelegateAndTellsItsObserver()
        {
            // Records every call made on the stub it is attached to.
            var observer = new StubObserver();
            IPersistenceProvider provider = new StubIPersistenceProvider
            {
                GetSkippedVersion = () => new Version(2, 0),
                InstanceObserver = observer,
            };

            Assert.Equal(new Version(2, 0), provider.GetSkippedVersion());
            var call = Assert.Single(observer.GetCalls());
            Assert.Equal(typeof(IPersistenceProvider), call.StubbedType);
            // The recorded method name may carry a qualifying prefix, so only the part after the
            // last dot is compared.
            Assert.Equal("GetSkippedVersion", call.StubbedMethod.Name.Split('.')[^1]);
        }

        [Fact]
        public void MemberWithoutDelegateFollowsTheBehaviour()
        {
            IPersistenceProvider provider = new StubIPersistenceProvider();

            // With no behaviour set, a member without a delegate throws, and the message names the
            // interface and the member.
            var error = Assert.Throws<StubNotImplementedException>(() => provider.GetRemindLater());
            Assert.Contains("IPersistenceProvider.GetRemindLater", error.Message);

            ((StubIPersistenceProvider)provider).InstanceBehavior = StubBehaviors.DefaultValue;
            // DefaultValue returns the default of the return type, which is null for DateTime?.
            Assert.Null(provider.GetRemindLater());
        }

        [Fact]
        public void PartialStubCallsTheBaseOnlyWithCallBaseAndPrefersItsDelegate()
        {
            var stub = new StubBasicAuthentication("ana", "secreto") { InstanceBehavior = StubBehaviors.DefaultValue };
            // Without CallBase the real ToString does not run, so the behaviour's default, null,
            // is returned.
            Assert.Null(stub.ToString());

            stub.CallBase = true;
            // The real ToString Base64-encodes the UTF-8 bytes of "user:password" and puts "Basic
            // " in front.
            Assert.Equal("Basic " + Convert.ToBase64String("ana:secreto"u8.ToArray()), stub.ToString());

            stub.ToString01 = () => "Bearer x";
            // A delegate is used even when CallBase is set.
            Assert.Equal("Bearer x", stub.ToString());
        }

        [Fact]
        public void MyWebClientSiteKeepsTheValueWrittenThroughIt()
        {
            using var client = new StubMyWebClient { InstanceBehavior = StubBehaviors.DefaultValue };
            var site = new StubSite();

            // Under DefaultValue a property with no delegate starts as null and keeps whatever is
            // written to it.
            Assert.Null(client.Site);
            client.Site = site;
            Assert.Same(site, client.Site);
        }

        /// <summary>
        /// A minimal ISite used only as a value to store and compare by reference.
        /// </summary>
        private sealed class StubSite : ISite
        {
            public IComponent Component => null;
            public IContainer Container => null;
            public bool DesignMode => false;
            public string Name { get; set; }
            public object GetService(Type serviceType) => null;
        }
    }
}
