/*
 * Subclasses AutoUpdaterDotNET.MyWebClient as a Microsoft Fakes stub, so a test can replace any
 * overridable member of MyWebClient, WebClient or Component with a delegate. Each override except
 * OnWriteStreamClosed handles a call in this order: it first notifies the InstanceObserver, if
 * there is one. Next, a non-null delegate field for that member handles the call. Failing that,
 * CallBase sends it to the real implementation, and otherwise InstanceBehavior supplies the
 * outcome, keyed by a member name string. The state these members share is the three private
 * fields at the end of the class plus the public delegate fields that tests assign. Site also runs
 * AttachBackingFieldToSite before each access, which can turn a value held by the behavior into a
 * getter and setter pair.
 */
namespace AutoUpdaterDotNET.Fakes
{
    using System.Diagnostics;
    using System;
    using System.Net;
    using System.ComponentModel;
    using System.Net.Cache;
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Instances;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;

    /// <summary>Stub type of AutoUpdaterDotNET.MyWebClient</summary>
    [StubClass(typeof(AutoUpdaterDotNET.MyWebClient))]
    [DebuggerDisplay("Stub of MyWebClient")]
    [DebuggerNonUserCode]
    public class StubMyWebClient : AutoUpdaterDotNET.MyWebClient, IStub<AutoUpdaterDotNET.MyWebClient>, IStub, IStubObservable, IPartialStub
    {
        /// <summary>Initializes a new instance</summary>
        public StubMyWebClient()
        {
            // InitializeStub has an empty body, so a new stub starts with every delegate field
            // null, CallBase false, and no behavior or observer stored in its own fields.
            this.InitializeStub();
        }

        
        /// <summary>Gets or sets a value that indicates if the base method should be called instead of the fallback behavior</summary>
        public bool CallBase
        {
            get
            {
                return this.___callBase;
            }
            // Setting true makes every member whose delegate is null run MyWebClient's real code
            // instead of asking InstanceBehavior; it also stops AttachBackingFieldToSite from
            // installing Site delegates.
            set
            {
                this.___callBase = value;
            }
        }

        /// <summary>Sets the stub of Component.CanRaiseEvents()</summary>
        public FakesDelegates.Func<bool> CanRaiseEventsGet;

        
        /// <summary>Gets a value indicating whether this instance can raise events.</summary>
        /// <returns>true if this component can raise events; otherwise, false.</returns>
        protected override bool CanRaiseEvents
        {
            // Any stub delegate for a property getter returns the value directly, e.g.
            // CanRaiseEventsGet = () => false makes the component report that it cannot raise
            // events.
            get
            {
                var hook = ((IStubObservable)this).InstanceObserver;
                if (hook != null)
                {
                    // A property getter has no method group to wrap, so the runtime binds a
                    // delegate to Component.CanRaiseEvents's getter for the observer instead.
                    var ___delegate = (FakesDelegates.Func<bool>)StubRuntime.BindProperty(typeof(FakesDelegates.Func<bool>), this, typeof(System.ComponentModel.Component), "CanRaiseEvents", true, typeof(bool));
                    hook.Enter(typeof(System.ComponentModel.Component), ___delegate);
                }
                // The delegate is checked before CallBase, so an assigned delegate wins even when
                // CallBase is true.
                if (CanRaiseEventsGet != null)
                    return CanRaiseEventsGet();
                // With neither a delegate nor CallBase, the result comes from InstanceBehavior,
                // looked up under the accessor name get_CanRaiseEvents rather than the property
                // name.
                if (this.___callBase)
                    return base.CanRaiseEvents;
                else
                    return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, bool>(this, "get_CanRaiseEvents");
            }
        }

        /// <summary>Sets the stub of Component.Dispose(Boolean disposing)</summary>
        public FakesDelegates.Action<bool> DisposeBoolean;

        
        /// <summary>
        /// Disposal goes through this override too, so with CallBase false and no DisposeBoolean
        /// the real Component cleanup is skipped and only InstanceBehavior.VoidResult runs.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<bool>(this.Dispose);
                // The observer gets the declaring type Component, a delegate for this method and
                // the disposing flag, so it records which overload ran and with what argument.
                hook.Enter(typeof(System.ComponentModel.Component), ___delegate, disposing);
            }
            // Void members use an if/else-if chain: exactly one of delegate, base call or behavior
            // runs per call.
            if (DisposeBoolean != null)
                DisposeBoolean(disposing);
            else if (this.___callBase)
                base.Dispose(disposing);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "Dispose");
        }

        /// <summary>Sets the stub of Component.GetService(Type service)</summary>
        public FakesDelegates.Func<System.Type, object> GetServiceType;

        
        /// <summary>
        /// Assigning GetServiceType lets a test answer service lookups for any Type; the Type is
        /// passed through unchanged.
        /// </summary>
        protected override object GetService(System.Type service)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Func<System.Type, object>(this.GetService);
                hook.Enter(typeof(System.ComponentModel.Component), ___delegate, service);
            }
            if (GetServiceType != null)
                return GetServiceType(service);
            if (this.___callBase)
                return base.GetService(service);
            else
                return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, object>(this, "GetService");
        }

        /// <summary>Sets the stub of WebClient.GetWebRequest(Uri address)</summary>
        public FakesDelegates.Func<System.Uri, System.Net.WebRequest> GetWebRequestUri;

        
        /// <summary>
        /// A test can assign GetWebRequestUri to return its own WebRequest for a given Uri, which
        /// controls the request MyWebClient's download methods are built on when they create
        /// requests through this hook.
        /// </summary>
        protected override System.Net.WebRequest GetWebRequest(System.Uri address)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Func<System.Uri, System.Net.WebRequest>(this.GetWebRequest);
                // WebClient is passed as the declaring type because GetWebRequest is introduced
                // there, not in MyWebClient.
                hook.Enter(typeof(System.Net.WebClient), ___delegate, address);
            }
            if (GetWebRequestUri != null)
                return GetWebRequestUri(address);
            if (this.___callBase)
                return base.GetWebRequest(address);
            else
                return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, System.Net.WebRequest>(this, "GetWebRequest");
        }

        /// <summary>Sets the stub of WebClient.GetWebResponse(WebRequest request)</summary>
        public FakesDelegates.Func<System.Net.WebRequest, System.Net.WebResponse> GetWebResponseWebRequest;

        
        /// <summary>
        /// This one-argument overload and the two-argument one below are separate delegate fields,
        /// told apart by the parameter type names appended to each field name.
        /// </summary>
        protected override System.Net.WebResponse GetWebResponse(System.Net.WebRequest request)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Func<System.Net.WebRequest, System.Net.WebResponse>(this.GetWebResponse);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, request);
            }
            if (GetWebResponseWebRequest != null)
                return GetWebResponseWebRequest(request);
            if (this.___callBase)
                return base.GetWebResponse(request);
            else
                return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, System.Net.WebResponse>(this, "GetWebResponse");
        }

        /// <summary>Sets the stub of MyWebClient.GetWebResponse(WebRequest request, IAsyncResult result)</summary>
        public FakesDelegates.Func<System.Net.WebRequest, System.IAsyncResult, System.Net.WebResponse> GetWebResponseWebRequestIAsyncResult;

        
        /// <summary>
        /// This overload comes from MyWebClient, so its delegate field takes both the request and
        /// the IAsyncResult, e.g. (req, ar) =&gt; fakeResponse.
        /// </summary>
        protected override System.Net.WebResponse GetWebResponse(System.Net.WebRequest request, System.IAsyncResult result)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Func<System.Net.WebRequest, System.IAsyncResult, System.Net.WebResponse>(this.GetWebResponse);
                // Unlike the other members here, the declaring type reported is MyWebClient
                // itself, since this overload is declared there.
                hook.Enter(typeof(global::AutoUpdaterDotNET.MyWebClient), ___delegate, request, result);
            }
            if (GetWebResponseWebRequestIAsyncResult != null)
                return GetWebResponseWebRequestIAsyncResult(request, result);
            // The behavior key GetWebResponse is the same string the one-argument overload uses,
            // so a behavior that answers by name gives both overloads the same result.
            if (this.___callBase)
                return base.GetWebResponse(request, result);
            else
                return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, System.Net.WebResponse>(this, "GetWebResponse");
        }

        /// <summary>
        /// Runs once from the constructor; with no body, it adds nothing beyond the fields' default
        /// values.
        /// </summary>
        private void InitializeStub()
        {
        }

        /// <summary>Gets or sets the observer</summary>
        public IStubObserver InstanceObserver
        {
            get
            {
                // The stored field is passed through StubObservers.GetValueOrCurrent, so each
                // member should read this property, as they all do, rather than the raw field.
                return StubObservers.GetValueOrCurrent(this.___instanceObserver);
            }
            set
            {
                // Assigning an observer makes every member except OnWriteStreamClosed report its
                // calls to it before any delegate, base call or behavior runs.
                this.___instanceObserver = value;
            }
        }

        /// <summary>Sets the stub of WebClient.OnDownloadDataCompleted(DownloadDataCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.DownloadDataCompletedEventArgs> OnDownloadDataCompletedDownloadDataCompletedEventArgs;

        
        /// <summary>
        /// The event-raising hooks from here on let a test intercept completion and progress
        /// notifications; with CallBase false and no delegate, the real base method is not called,
        /// so WebClient's handlers for the matching event are not invoked by it.
        /// </summary>
        protected override void OnDownloadDataCompleted(System.Net.DownloadDataCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.DownloadDataCompletedEventArgs>(this.OnDownloadDataCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            // When set, this delegate fully replaces base.OnDownloadDataCompleted; calling the
            // base from a test would need CallBase with the delegate left null.
            if (OnDownloadDataCompletedDownloadDataCompletedEventArgs != null)
                OnDownloadDataCompletedDownloadDataCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnDownloadDataCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnDownloadDataCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnDownloadFileCompleted(AsyncCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.ComponentModel.AsyncCompletedEventArgs> OnDownloadFileCompletedAsyncCompletedEventArgs;

        
        /// <summary>
        /// File download completion uses the general AsyncCompletedEventArgs, so the delegate sees
        /// only the Error, Cancelled and UserState the base type carries.
        /// </summary>
        protected override void OnDownloadFileCompleted(System.ComponentModel.AsyncCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.ComponentModel.AsyncCompletedEventArgs>(this.OnDownloadFileCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnDownloadFileCompletedAsyncCompletedEventArgs != null)
                OnDownloadFileCompletedAsyncCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnDownloadFileCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnDownloadFileCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnDownloadProgressChanged(DownloadProgressChangedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.DownloadProgressChangedEventArgs> OnDownloadProgressChangedDownloadProgressChangedEventArgs;

        
        /// <summary>
        /// Progress hooks can fire many times per transfer, so a delegate here runs once per
        /// progress report passed in by the caller.
        /// </summary>
        protected override void OnDownloadProgressChanged(System.Net.DownloadProgressChangedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.DownloadProgressChangedEventArgs>(this.OnDownloadProgressChanged);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnDownloadProgressChangedDownloadProgressChangedEventArgs != null)
                OnDownloadProgressChangedDownloadProgressChangedEventArgs(e);
            else if (this.___callBase)
                base.OnDownloadProgressChanged(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnDownloadProgressChanged");
        }

        /// <summary>Sets the stub of WebClient.OnDownloadStringCompleted(DownloadStringCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.DownloadStringCompletedEventArgs> OnDownloadStringCompletedDownloadStringCompletedEventArgs;

        
        /// <summary>
        /// The same dispatch order applies: observer, then the delegate field, then base or
        /// behavior under the name OnDownloadStringCompleted.
        /// </summary>
        protected override void OnDownloadStringCompleted(System.Net.DownloadStringCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.DownloadStringCompletedEventArgs>(this.OnDownloadStringCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnDownloadStringCompletedDownloadStringCompletedEventArgs != null)
                OnDownloadStringCompletedDownloadStringCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnDownloadStringCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnDownloadStringCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnOpenReadCompleted(OpenReadCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.OpenReadCompletedEventArgs> OnOpenReadCompletedOpenReadCompletedEventArgs;

        
        /// <summary>
        /// Replacing this hook lets a test check the stream or error in OpenReadCompletedEventArgs
        /// without the real event firing.
        /// </summary>
        protected override void OnOpenReadCompleted(System.Net.OpenReadCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.OpenReadCompletedEventArgs>(this.OnOpenReadCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnOpenReadCompletedOpenReadCompletedEventArgs != null)
                OnOpenReadCompletedOpenReadCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnOpenReadCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnOpenReadCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnOpenWriteCompleted(OpenWriteCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.OpenWriteCompletedEventArgs> OnOpenWriteCompletedOpenWriteCompletedEventArgs;

        
        /// <summary>
        /// Dispatches the write-stream completion args the same way as the read variant above.
        /// </summary>
        protected override void OnOpenWriteCompleted(System.Net.OpenWriteCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.OpenWriteCompletedEventArgs>(this.OnOpenWriteCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnOpenWriteCompletedOpenWriteCompletedEventArgs != null)
                OnOpenWriteCompletedOpenWriteCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnOpenWriteCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnOpenWriteCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnUploadDataCompleted(UploadDataCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.UploadDataCompletedEventArgs> OnUploadDataCompletedUploadDataCompletedEventArgs;

        
        /// <summary>
        /// Upload completion hooks mirror the download ones; each has its own delegate field named
        /// after its event-args type.
        /// </summary>
        protected override void OnUploadDataCompleted(System.Net.UploadDataCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.UploadDataCompletedEventArgs>(this.OnUploadDataCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnUploadDataCompletedUploadDataCompletedEventArgs != null)
                OnUploadDataCompletedUploadDataCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnUploadDataCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnUploadDataCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnUploadFileCompleted(UploadFileCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.UploadFileCompletedEventArgs> OnUploadFileCompletedUploadFileCompletedEventArgs;

        
        /// <summary>
        /// The delegate field name repeats the method and args type names, e.g.
        /// OnUploadFileCompletedUploadFileCompletedEventArgs, so overloads cannot collide.
        /// </summary>
        protected override void OnUploadFileCompleted(System.Net.UploadFileCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.UploadFileCompletedEventArgs>(this.OnUploadFileCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnUploadFileCompletedUploadFileCompletedEventArgs != null)
                OnUploadFileCompletedUploadFileCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnUploadFileCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnUploadFileCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnUploadProgressChanged(UploadProgressChangedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.UploadProgressChangedEventArgs> OnUploadProgressChangedUploadProgressChangedEventArgs;

        
        /// <summary>
        /// Like the download progress hook, this can run once per progress report handed to it.
        /// </summary>
        protected override void OnUploadProgressChanged(System.Net.UploadProgressChangedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.UploadProgressChangedEventArgs>(this.OnUploadProgressChanged);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnUploadProgressChangedUploadProgressChangedEventArgs != null)
                OnUploadProgressChangedUploadProgressChangedEventArgs(e);
            else if (this.___callBase)
                base.OnUploadProgressChanged(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnUploadProgressChanged");
        }

        /// <summary>Sets the stub of WebClient.OnUploadStringCompleted(UploadStringCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.UploadStringCompletedEventArgs> OnUploadStringCompletedUploadStringCompletedEventArgs;

        
        /// <summary>
        /// Behavior key is OnUploadStringCompleted when neither the delegate nor CallBase applies.
        /// </summary>
        protected override void OnUploadStringCompleted(System.Net.UploadStringCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.UploadStringCompletedEventArgs>(this.OnUploadStringCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnUploadStringCompletedUploadStringCompletedEventArgs != null)
                OnUploadStringCompletedUploadStringCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnUploadStringCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnUploadStringCompleted");
        }

        /// <summary>Sets the stub of WebClient.OnUploadValuesCompleted(UploadValuesCompletedEventArgs e)</summary>
        public FakesDelegates.Action<System.Net.UploadValuesCompletedEventArgs> OnUploadValuesCompletedUploadValuesCompletedEventArgs;

        
        /// <summary>
        /// Last of the event hooks; the args type decides the delegate field's signature.
        /// </summary>
        protected override void OnUploadValuesCompleted(System.Net.UploadValuesCompletedEventArgs e)
        {
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Action<System.Net.UploadValuesCompletedEventArgs>(this.OnUploadValuesCompleted);
                hook.Enter(typeof(System.Net.WebClient), ___delegate, e);
            }
            if (OnUploadValuesCompletedUploadValuesCompletedEventArgs != null)
                OnUploadValuesCompletedUploadValuesCompletedEventArgs(e);
            else if (this.___callBase)
                base.OnUploadValuesCompleted(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnUploadValuesCompleted");
        }

        /// <summary>
        /// The attribute mirrors the base member's obsolete status, and this member has neither a
        /// delegate field nor an observer call.
        /// </summary>
        [System.Obsolete]
        protected override void OnWriteStreamClosed(System.Net.WriteStreamClosedEventArgs e)
        {
            // Only two outcomes exist here: the real base method when CallBase is true, else
            // InstanceBehavior.VoidResult under the name OnWriteStreamClosed.
            if (this.___callBase)
                base.OnWriteStreamClosed(e);
            else
                ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "OnWriteStreamClosed");
        }

        /// <summary>Sets the stub of Component.get_Site()</summary>
        public FakesDelegates.Func<System.ComponentModel.ISite> SiteGet;

        /// <summary>Sets the stub of Component.set_Site(ISite value)</summary>
        public FakesDelegates.Action<System.ComponentModel.ISite> SiteSetISite;

        /// <summary>
        /// Both accessors call AttachBackingFieldToSite first, so Site can behave as a stored value
        /// even when a test set neither SiteGet nor SiteSetISite.
        /// </summary>
        public override System.ComponentModel.ISite Site
        {
            get
            {
                // Runs before the observer and delegate checks, so delegates installed here
                // already serve this same get.
                this.AttachBackingFieldToSite();
                var hook = ((IStubObservable)this).InstanceObserver;
                if (hook != null)
                {
                    // The true argument binds the getter.
                    var ___delegate = (FakesDelegates.Func<System.ComponentModel.ISite>)StubRuntime.BindProperty(typeof(FakesDelegates.Func<System.ComponentModel.ISite>), this, typeof(System.ComponentModel.Component), "Site", true, typeof(System.ComponentModel.ISite));
                    hook.Enter(typeof(System.ComponentModel.Component), ___delegate);
                }
                // SiteGet may be a test's delegate or the getter AttachBackingFieldToSite
                // installed from a StubValueHolder.
                if (SiteGet != null)
                    return SiteGet();
                if (this.___callBase)
                    return base.Site;
                else
                    return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, System.ComponentModel.ISite>(this, "get_Site");
            }
            
            set
            {
                // Attaching on set as well as get means the first access of either kind can create
                // the backing field.
                this.AttachBackingFieldToSite();
                var hook = ((IStubObservable)this).InstanceObserver;
                if (hook != null)
                {
                    // The false argument binds the setter, and the observer gets the assigned value.
                    var ___delegate = (FakesDelegates.Action<System.ComponentModel.ISite>)StubRuntime.BindProperty(typeof(FakesDelegates.Action<System.ComponentModel.ISite>), this, typeof(System.ComponentModel.Component), "Site", false, typeof(System.ComponentModel.ISite));
                    hook.Enter(typeof(System.ComponentModel.Component), ___delegate, value);
                }
                // Once the backing field is attached, this assignment goes into the
                // StubValueHolder, so a later get returns the value set here.
                if (SiteSetISite != null)
                    SiteSetISite(value);
                else if (this.___callBase)
                    base.Site = value;
                else
                    ((IStub)this).InstanceBehavior.VoidResult<StubMyWebClient>(this, "set_Site");
            }
        }

        /// <summary>Attaches delegates to emulate AutoUpdaterDotNET.MyWebClient.Site as a property with a backing field.</summary>
        public void AttachBackingFieldToSite()
        {
            // The behavior is read through the InstanceBehavior property, so the value of
            // StubBehaviors.GetValueOrCurrent is what is asked for a stored Site value.
            IStubBehavior behavior = ((IStub)this).InstanceBehavior;
            System.ComponentModel.ISite backingFieldValueOfSite;
            // All four conditions must hold: any test delegate, CallBase true, or a behavior with
            // no value skips the attach. Once delegates are set, the first two checks fail, so
            // later calls do not replace them.
            if (this.SiteGet == null && this.SiteSetISite == null && !this.___callBase && behavior.TryGetValue<System.ComponentModel.ISite>(this, out backingFieldValueOfSite))
            {
                // The holder starts with the value the behavior gave and keeps it for this stub
                // from then on.
                var backingField = new StubValueHolder<System.ComponentModel.ISite>(backingFieldValueOfSite);
                // Getter and setter come from the same holder, so they share a single stored
                // ISite.
                this.SiteGet = backingField.GetGetter();
                this.SiteSetISite = backingField.GetSetter();
            }
        }

        /// <summary>Sets the stub of Component.ToString()</summary>
        public FakesDelegates.Func<string> ToString01;

        
        /// <summary>Returns a <see cref="System.String" /> that represents this instance.</summary>
        /// <returns>A <see cref="System.String" /> that represents this instance.</returns>
        public override string ToString()
        {
            // ToString is also observed, so debugging or logging that calls ToString on the stub
            // shows up as a call to the observer.
            var hook = ((IStubObservable)this).InstanceObserver;
            if (hook != null)
            {
                var ___delegate = new FakesDelegates.Func<string>(this.ToString);
                hook.Enter(typeof(System.ComponentModel.Component), ___delegate);
            }
            // With CallBase false and no ToString01, the string comes from InstanceBehavior under
            // the name ToString, not from Component.
            if (ToString01 != null)
                return ToString01();
            if (this.___callBase)
                return base.ToString();
            else
                return ((IStub)this).InstanceBehavior.Result<StubMyWebClient, string>(this, "ToString");
        }

        /// <summary>Gets or sets the instance behavior.</summary>
        public IStubBehavior InstanceBehavior
        {
            get
            {
                // The stored field is passed through StubBehaviors.GetValueOrCurrent, so all
                // fallbacks and AttachBackingFieldToSite use that result rather than the raw
                // field.
                return StubBehaviors.GetValueOrCurrent(this.___instanceBehavior);
            }
            set
            {
                // Changing the behavior after a Site backing field is attached does not affect
                // Site, because the installed delegates take precedence.
                this.___instanceBehavior = value;
            }
        }

        /// <summary>
        /// Backing store for InstanceBehavior; read only through that property's getter.
        /// </summary>
        IStubBehavior ___instanceBehavior;

        /// <summary>
        /// Backing store for InstanceObserver; each observed member reads it through that property.
        /// </summary>
        IStubObserver ___instanceObserver;

        /// <summary>
        /// Backing store for CallBase, read directly by every override and by
        /// AttachBackingFieldToSite.
        /// </summary>
        bool ___callBase;
    }
}
