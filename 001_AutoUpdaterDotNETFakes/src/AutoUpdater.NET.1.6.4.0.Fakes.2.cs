/*
 * Provides Microsoft Fakes stubs for two AutoUpdaterDotNET interfaces and two of its classes, so
 * tests can replace authentication and persistence calls with delegates. Each interface stub
 * method works in the same order. It first reports the call to the instance observer, if one is
 * set, passing a delegate bound to the interface method plus any argument. It then runs the
 * matching public delegate field if a test assigned one. Otherwise it hands the call to the
 * instance behavior with the method's full name, and that behavior supplies the fallback. The
 * class stubs derive from the real types and only hold CallBase, a per-instance behavior and a
 * per-instance observer; the behavior and observer fall back to the library's current setting
 * while unset.
 */
namespace AutoUpdaterDotNET.Fakes
{
    /// <summary>Stub type of AutoUpdaterDotNET.IAuthentication</summary>
    [global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubClass(typeof(global::AutoUpdaterDotNET.IAuthentication))]
    [global::System.Diagnostics.DebuggerDisplay("Stub of IAuthentication")]
    [global::System.Diagnostics.DebuggerNonUserCode]
    public class StubIAuthentication : global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubBase<global::AutoUpdaterDotNET.IAuthentication>, global::AutoUpdaterDotNET.IAuthentication
    {

        /// <summary>Sets the stub of IAuthentication.Apply(MyWebClient webClient)</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref0Action1<global::AutoUpdaterDotNET.MyWebClient> ApplyMyWebClientRef;

        /// <summary>Initializes a new instance</summary>
        public StubIAuthentication() { }

        /// <summary>Implementation of IAuthentication.Apply ('AutoUpdaterDotNET.IAuthentication.Apply')</summary>
        void global::AutoUpdaterDotNET.IAuthentication.Apply(ref global::AutoUpdaterDotNET.MyWebClient webClient)
        {
           // The observer comes from StubBase through the IStubObservable cast. When it is null,
           // no call is recorded and the method goes straight to the delegate check.
           global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver observer = ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable)this).InstanceObserver;
           if (observer != null)
           {
              // Apply is implemented explicitly, so it can only be reached through the interface
              // cast. Binding it gives the observer a delegate that names the member that ran,
              // whatever test delegate is assigned.
              global::Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref0Action1<global::AutoUpdaterDotNET.MyWebClient> stub = ((global::AutoUpdaterDotNET.IAuthentication)this).Apply;
              // webClient is passed by value here, so the observer sees the reference as it was on
              // entry, before any test delegate may replace it.
              observer.Enter(typeof(global::AutoUpdaterDotNET.IAuthentication), stub, webClient);
           }
           // Copying the field into a local before the null check means that clearing the field
           // from another thread between the check and the call cannot cause a null invocation.
           global::Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref0Action1<global::AutoUpdaterDotNET.MyWebClient> delegateInstance_ = this.ApplyMyWebClientRef;
           if (delegateInstance_ != null)
           {
              // The delegate is invoked by ref, so if it assigns a new MyWebClient to its
              // parameter, the caller's variable receives that instance.
              delegateInstance_.Invoke(ref webClient);
              // Returning here means the instance behavior is consulted only when no delegate is
              // assigned. For example, a fresh StubIAuthentication with ApplyMyWebClientRef left
              // null falls through to VoidResult, keyed by the method's name string.
              return;
           }
           ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub)this).InstanceBehavior.VoidResult<global::AutoUpdaterDotNET.Fakes.StubIAuthentication>(this, "AutoUpdaterDotNET.IAuthentication.Apply");
        }
    }
}

namespace AutoUpdaterDotNET.Fakes
{
    /// <summary>Stub type of AutoUpdaterDotNET.IPersistenceProvider</summary>
    [global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubClass(typeof(global::AutoUpdaterDotNET.IPersistenceProvider))]
    [global::System.Diagnostics.DebuggerDisplay("Stub of IPersistenceProvider")]
    [global::System.Diagnostics.DebuggerNonUserCode]
    public class StubIPersistenceProvider : global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubBase<global::AutoUpdaterDotNET.IPersistenceProvider>, global::AutoUpdaterDotNET.IPersistenceProvider
    {

        /// <summary>Sets the stub of IPersistenceProvider.GetRemindLater()</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Nullable<global::System.DateTime>> GetRemindLater;

        /// <summary>Sets the stub of IPersistenceProvider.GetSkippedVersion()</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Version> GetSkippedVersion;

        /// <summary>Sets the stub of IPersistenceProvider.SetRemindLater(Nullable&lt;DateTime&gt; remindLaterAt)</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Nullable<global::System.DateTime>> SetRemindLaterNullableOfDateTime;

        /// <summary>Sets the stub of IPersistenceProvider.SetSkippedVersion(Version version)</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Version> SetSkippedVersionVersion;

        /// <summary>Initializes a new instance</summary>
        public StubIPersistenceProvider() { }

        /// <summary>Implementation of IPersistenceProvider.GetRemindLater ('AutoUpdaterDotNET.IPersistenceProvider.GetRemindLater')</summary>
        global::System.Nullable<global::System.DateTime> global::AutoUpdaterDotNET.IPersistenceProvider.GetRemindLater()
        {
           // Same observer lookup as in Apply; because GetRemindLater takes no arguments, Enter
           // receives only the type and the delegate.
           global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver observer = ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable)this).InstanceObserver;
           if (observer != null)
           {
              // The public field is also named GetRemindLater, so the interface cast is what
              // selects the explicit method rather than the field of the same name.
              global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Nullable<global::System.DateTime>> stub = ((global::AutoUpdaterDotNET.IPersistenceProvider)this).GetRemindLater;
              observer.Enter(typeof(global::AutoUpdaterDotNET.IPersistenceProvider), stub);
           }
           // Here this.GetRemindLater is the public field, not the method. When it is set, its
           // result is returned unchanged, including a null DateTime?.
           global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Nullable<global::System.DateTime>> delegateInstance_ = this.GetRemindLater;
           if (delegateInstance_ != null)
           {
              return delegateInstance_.Invoke();
           }
           else
           {
              // With no delegate, the instance behavior produces the Nullable<DateTime> result for
              // the named method; what it returns or throws depends on the behavior in effect.
              return ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub)this).InstanceBehavior.Result<global::AutoUpdaterDotNET.Fakes.StubIPersistenceProvider, global::System.Nullable<global::System.DateTime>>(this, "AutoUpdaterDotNET.IPersistenceProvider.GetRemindLater");
           }
        }

        /// <summary>Implementation of IPersistenceProvider.GetSkippedVersion ('AutoUpdaterDotNET.IPersistenceProvider.GetSkippedVersion')</summary>
        global::System.Version global::AutoUpdaterDotNET.IPersistenceProvider.GetSkippedVersion()
        {
           global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver observer = ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable)this).InstanceObserver;
           if (observer != null)
           {
              // As with GetRemindLater, the field shares the method's name, so the cast is needed
              // to bind the interface member for the observer.
              global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Version> stub = ((global::AutoUpdaterDotNET.IPersistenceProvider)this).GetSkippedVersion;
              observer.Enter(typeof(global::AutoUpdaterDotNET.IPersistenceProvider), stub);
           }
           // The field is read once into a local, so the check and the call see the same delegate.
           global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Version> delegateInstance_ = this.GetSkippedVersion;
           if (delegateInstance_ != null)
           {
              return delegateInstance_.Invoke();
           }
           else
           {
              // The fallback is typed System.Version, and the name string tells the behavior which
              // member it is answering for.
              return ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub)this).InstanceBehavior.Result<global::AutoUpdaterDotNET.Fakes.StubIPersistenceProvider, global::System.Version>(this, "AutoUpdaterDotNET.IPersistenceProvider.GetSkippedVersion");
           }
        }

        /// <summary>Implementation of IPersistenceProvider.SetRemindLater ('AutoUpdaterDotNET.IPersistenceProvider.SetRemindLater')</summary>
        void global::AutoUpdaterDotNET.IPersistenceProvider.SetRemindLater(global::System.Nullable<global::System.DateTime> remindLaterAt)
        {
           // Setter stubs follow the same observer, delegate, fallback order, but return nothing.
           global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver observer = ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable)this).InstanceObserver;
           if (observer != null)
           {
              // The delegate field for this member is SetRemindLaterNullableOfDateTime, so the
              // name stays free for the explicit method bound here.
              global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Nullable<global::System.DateTime>> stub = ((global::AutoUpdaterDotNET.IPersistenceProvider)this).SetRemindLater;
              // The argument, which may be null, is recorded before any delegate runs, so
              // observers see calls even when the fallback throws.
              observer.Enter(typeof(global::AutoUpdaterDotNET.IPersistenceProvider), stub, remindLaterAt);
           }
           global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Nullable<global::System.DateTime>> delegateInstance_ = this.SetRemindLaterNullableOfDateTime;
           if (delegateInstance_ != null)
           {
              // A null remindLaterAt is forwarded to the delegate as is; the stub applies no
              // checks to it.
              delegateInstance_.Invoke(remindLaterAt);
              // Returning skips VoidResult, so an assigned delegate fully replaces the fallback.
              return;
           }
           ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub)this).InstanceBehavior.VoidResult<global::AutoUpdaterDotNET.Fakes.StubIPersistenceProvider>(this, "AutoUpdaterDotNET.IPersistenceProvider.SetRemindLater");
        }

        /// <summary>Implementation of IPersistenceProvider.SetSkippedVersion ('AutoUpdaterDotNET.IPersistenceProvider.SetSkippedVersion')</summary>
        void global::AutoUpdaterDotNET.IPersistenceProvider.SetSkippedVersion(global::System.Version version)
        {
           // Same pattern as SetRemindLater, here carrying a Version argument.
           global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver observer = ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable)this).InstanceObserver;
           if (observer != null)
           {
              global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Version> stub = ((global::AutoUpdaterDotNET.IPersistenceProvider)this).SetSkippedVersion;
              // The observer receives the Version reference itself, which may be null.
              observer.Enter(typeof(global::AutoUpdaterDotNET.IPersistenceProvider), stub, version);
           }
           global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Version> delegateInstance_ = this.SetSkippedVersionVersion;
           if (delegateInstance_ != null)
           {
              // The Version passed in goes to the test delegate unchanged.
              delegateInstance_.Invoke(version);
              // Only reached when a delegate ran; otherwise the instance behavior handles the
              // call.
              return;
           }
           ((global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub)this).InstanceBehavior.VoidResult<global::AutoUpdaterDotNET.Fakes.StubIPersistenceProvider>(this, "AutoUpdaterDotNET.IPersistenceProvider.SetSkippedVersion");
        }
    }
}

namespace AutoUpdaterDotNET.Fakes
{
    /// <summary>Stub type of AutoUpdaterDotNET.JsonFilePersistenceProvider</summary>
    [global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubClass(typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider))]
    [global::System.Diagnostics.DebuggerDisplay("Stub of JsonFilePersistenceProvider")]
    [global::System.Diagnostics.DebuggerNonUserCode]
    public class StubJsonFilePersistenceProvider : JsonFilePersistenceProvider, global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.JsonFilePersistenceProvider>, global::Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub
    {

        #pragma warning disable 414
          /// <summary>
          /// Starts false; in the code here it is read and written only through CallBase.
          /// </summary>
          private bool ___callBase = false;
        #pragma warning restore 414

        /// <summary>Gets or sets a value that indicates if the base method should be called instead of the fallback behavior</summary>
        public bool CallBase
        {
            // Reports the stored flag; this class does not read it anywhere else.
            get { return ___callBase; }
            set { ___callBase = value; }
        }


        /// <summary>Initializes a new instance of the <see cref="StubJsonFilePersistenceProvider" /></summary>
        public StubJsonFilePersistenceProvider(global::System.String jsonPath)
            : base(jsonPath)
        {
            // The base constructor receives jsonPath first. InitializeStub then runs, and its body
            // is empty, so the base class alone sets the object's state.
            this.InitializeStub();
        }


        #pragma warning disable 169
        private void InitializeStub()
        {
        }
        #pragma warning restore 169
        #pragma warning disable 414
          /// <summary>
          /// Null means no behavior is set for this instance.
          /// </summary>
          private global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior = null;
        #pragma warning restore 414
        /// <summary>Gets or sets the instance behavior.</summary>
        /// <returns>The instance behavior.</returns>
        public global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior
        {
            // GetValueOrCurrent returns the stored behavior, or the library's current behavior
            // while the field is null, so each instance follows the global setting until a test
            // assigns its own.
            get { return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior); }
            // Assigning null restores the deferral to the current behavior.
            set { ___instanceBehavior = value; }
        }
        #pragma warning disable 414
          /// <summary>
          /// Null means no per-instance observer, so the getter defers to the current one.
          /// </summary>
          private global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver = null;
        #pragma warning restore 414
        /// <summary>Gets or sets the instance observer.</summary>
        /// <returns>The instance observer.</returns>
        public global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver
        {
            // Resolved the same way as InstanceBehavior, through StubObservers.GetValueOrCurrent.
            get { return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver); }
            set { ___instanceObserver = value; }
        }
    }
}

namespace AutoUpdaterDotNET.Fakes
{
    /// <summary>Stub type of AutoUpdaterDotNET.Mandatory</summary>
    [global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubClass(typeof(global::AutoUpdaterDotNET.Mandatory))]
    [global::System.Diagnostics.DebuggerDisplay("Stub of Mandatory")]
    [global::System.Diagnostics.DebuggerNonUserCode]
    public class StubMandatory : Mandatory, global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.Mandatory>, global::Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub
    {

        #pragma warning disable 414
          /// <summary>
          /// Starts false, as in StubJsonFilePersistenceProvider; only CallBase touches it here.
          /// </summary>
          private bool ___callBase = false;
        #pragma warning restore 414

        /// <summary>Gets or sets a value that indicates if the base method should be called instead of the fallback behavior</summary>
        public bool CallBase
        {
            get { return ___callBase; }
            set { ___callBase = value; }
        }


        /// <summary>Initializes a new instance of the <see cref="StubMandatory" /></summary>
        public StubMandatory()
        {
            // Mandatory is constructed with no arguments, and InitializeStub adds nothing to that
            // construction.
            this.InitializeStub();
        }


        #pragma warning disable 169
        private void InitializeStub()
        {
        }
        #pragma warning restore 169
        #pragma warning disable 414
          /// <summary>
          /// Per-instance behavior; null defers to the library's current behavior.
          /// </summary>
          private global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior = null;
        #pragma warning restore 414
        /// <summary>Gets or sets the instance behavior.</summary>
        /// <returns>The instance behavior.</returns>
        public global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior
        {
            // Returns the assigned behavior, or the current one when the field is null.
            get { return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior); }
            set { ___instanceBehavior = value; }
        }
        #pragma warning disable 414
          private global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver = null;
        #pragma warning restore 414
        /// <summary>Gets or sets the instance observer.</summary>
        /// <returns>The instance observer.</returns>
        public global::Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver
        {
            // Returns the assigned observer, or the current one when the field is null; setting
            // null brings that deferral back.
            get { return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver); }
            set { ___instanceObserver = value; }
        }
    }
}
