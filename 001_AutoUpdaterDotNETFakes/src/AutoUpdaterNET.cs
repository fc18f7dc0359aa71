namespace AutoUpdaterDotNET.Fakes
{
    using AutoUpdaterDotNET;
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    
    
    /// <summary>
    /// Stub type of AutoUpdaterDotNET.NetworkAuthentication
    /// </summary>
    [Microsoft.QualityTools.Testing.Fakes.Stubs.StubClassAttribute(typeof(global::AutoUpdaterDotNET.NetworkAuthentication))]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Diagnostics.DebuggerDisplayAttribute("Stub of NetworkAuthentication")]
    public class StubNetworkAuthentication : global::AutoUpdaterDotNET.NetworkAuthentication, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.NetworkAuthentication>, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable {
        /// <summary>
        /// Stays false unless a test sets CallBase; there is no constructor argument for it.
        /// </summary>
        private bool ___callBase;
        
        /// <summary>
        /// Left null until a test assigns InstanceBehavior, so the getter can fall back to the
        /// current shared behavior.
        /// </summary>
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior;
        
        /// <summary>
        /// Left null until a test assigns InstanceObserver, so the getter can fall back to the
        /// current shared observer.
        /// </summary>
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver;
        
        /// <summary>
        /// The credentials go straight to the base constructor, so any check the base class makes
        /// on them still runs when the stub is built.
        /// </summary>
        public StubNetworkAuthentication(string username, string password) : 
                base(username, password) {
            // This runs after the base constructor has finished, so nothing set here is visible
            // while the base constructor runs.
            this.InitializeStub();
        }
        
        /// <summary>
        /// Part of IPartialStub: true asks that members without a custom delegate use the real base
        /// implementation.
        /// </summary>
        public bool CallBase {
            get {
                return this.___callBase;
            }
            set {
                this.___callBase = value;
            }
        }
        
        /// <summary>
        /// Empty because this stub declares no delegate fields to set up; the constructor still
        /// calls it.
        /// </summary>
        private void InitializeStub() {
        }

        /// <summary>
        /// Gets or sets the behavior of the stub. This can be used to define the common stub behavior of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior {
            get {
                // A null field is never returned as is; GetValueOrCurrent substitutes the current
                // shared behavior, so clearing the field restores that default.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior);
            }
            set {
                ___instanceBehavior = value;
            }
        }

        /// <summary>
        /// Gets or sets the observer, which is notified when a method of the stub is called. This can be used to get all method calls of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver {
            get {
                // A null field falls back to the current shared observer, so tests see calls
                // through a per-stub observer or the shared one.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver);
            }
            set {
                ___instanceObserver = value;
            }
        }
    }
    
    /// <summary>
    /// Stub type of AutoUpdaterDotNET.ParseUpdateInfoEventArgs
    /// </summary>
    [Microsoft.QualityTools.Testing.Fakes.Stubs.StubClassAttribute(typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs))]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Diagnostics.DebuggerDisplayAttribute("Stub of ParseUpdateInfoEventArgs")]
    public class StubParseUpdateInfoEventArgs : global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs>, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable {
        /// <summary>
        /// Stays false until a test asks for the real base members.
        /// </summary>
        private bool ___callBase;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver;
        
        /// <summary>
        /// The remote data string goes unchanged to the base constructor.
        /// </summary>
        public StubParseUpdateInfoEventArgs(string remoteData) : 
                base(remoteData) {
            // Runs only after the base constructor has received the remote data.
            this.InitializeStub();
        }
        
        public bool CallBase {
            get {
                return this.___callBase;
            }
            set {
                this.___callBase = value;
            }
        }
        
        /// <summary>
        /// Empty because this stub declares no delegate fields to set up.
        /// </summary>
        private void InitializeStub() {
        }

        /// <summary>
        /// Gets or sets the behavior of the stub. This can be used to define the common stub behavior of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior {
            get {
                // A null field falls back to the current shared behavior.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior);
            }
            set {
                ___instanceBehavior = value;
            }
        }

        /// <summary>
        /// Gets or sets the observer, which is notified when a method of the stub is called. This can be used to get all method calls of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver {
            get {
                // A null field falls back to the current shared observer.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver);
            }
            set {
                ___instanceObserver = value;
            }
        }
    }
    
    /// <summary>
    /// Stub type of AutoUpdaterDotNET.PersistedValues
    /// </summary>
    [Microsoft.QualityTools.Testing.Fakes.Stubs.StubClassAttribute(typeof(global::AutoUpdaterDotNET.PersistedValues))]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Diagnostics.DebuggerDisplayAttribute("Stub of PersistedValues")]
    public class StubPersistedValues : global::AutoUpdaterDotNET.PersistedValues, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.PersistedValues>, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable {
        /// <summary>
        /// Stays false until a test asks for the real base members.
        /// </summary>
        private bool ___callBase;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver;
        
        /// <summary>
        /// Unlike the other stubs here, this one takes no arguments and relies on the parameterless
        /// base constructor.
        /// </summary>
        public StubPersistedValues() {
            this.InitializeStub();
        }
        
        public bool CallBase {
            get {
                return this.___callBase;
            }
            set {
                this.___callBase = value;
            }
        }
        
        /// <summary>
        /// Empty because this stub declares no delegate fields to set up.
        /// </summary>
        private void InitializeStub() {
        }

        /// <summary>
        /// Gets or sets the behavior of the stub. This can be used to define the common stub behavior of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior {
            get {
                // A null field falls back to the current shared behavior.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior);
            }
            set {
                ___instanceBehavior = value;
            }
        }

        /// <summary>
        /// Gets or sets the observer, which is notified when a method of the stub is called. This can be used to get all method calls of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver {
            get {
                // A null field falls back to the current shared observer.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver);
            }
            set {
                ___instanceObserver = value;
            }
        }
    }

    /// <summary>
    /// Stub type of AutoUpdaterDotNET.RegistryPersistenceProvider
    /// </summary>
    [Microsoft.QualityTools.Testing.Fakes.Stubs.StubClassAttribute(typeof(global::AutoUpdaterDotNET.RegistryPersistenceProvider))]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Diagnostics.DebuggerDisplayAttribute("Stub of RegistryPersistenceProvider")]
    public class StubRegistryPersistenceProvider : global::AutoUpdaterDotNET.RegistryPersistenceProvider, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.RegistryPersistenceProvider>, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable {
        /// <summary>
        /// Stays false until a test asks for the real base members.
        /// </summary>
        private bool ___callBase;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver;
        
        /// <summary>
        /// The location string goes to the base constructor unchanged, so whatever the base class
        /// does with it still happens when the stub is built.
        /// </summary>
        public StubRegistryPersistenceProvider(string registryLocation) : 
                base(registryLocation) {
            // Runs only after the base constructor has taken the location.
            this.InitializeStub();
        }
        
        public bool CallBase {
            get {
                return this.___callBase;
            }
            set {
                this.___callBase = value;
            }
        }
        
        /// <summary>
        /// Empty because this stub declares no delegate fields to set up.
        /// </summary>
        private void InitializeStub() {
        }

        /// <summary>
        /// Gets or sets the behavior of the stub. This can be used to define the common stub behavior of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior {
            get {
                // A null field falls back to the current shared behavior.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior);
            }
            set {
                ___instanceBehavior = value;
            }
        }

        /// <summary>
        /// Gets or sets the observer, which is notified when a method of the stub is called. This can be used to get all method calls of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver {
            get {
                // A null field falls back to the current shared observer.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver);
            }
            set {
                ___instanceObserver = value;
            }
        }
    }

    /// <summary>
    /// Stub type of AutoUpdaterDotNET.UpdateInfoEventArgs
    /// </summary>
    [Microsoft.QualityTools.Testing.Fakes.Stubs.StubClassAttribute(typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs))]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Diagnostics.DebuggerDisplayAttribute("Stub of UpdateInfoEventArgs")]
    public class StubUpdateInfoEventArgs : global::AutoUpdaterDotNET.UpdateInfoEventArgs, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub<global::AutoUpdaterDotNET.UpdateInfoEventArgs>, Microsoft.QualityTools.Testing.Fakes.Stubs.IStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IPartialStub, Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObservable {
        /// <summary>
        /// Stays false until a test asks for the real base members.
        /// </summary>
        private bool ___callBase;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior ___instanceBehavior;
        
        private Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver ___instanceObserver;
        
        /// <summary>
        /// Relies on the parameterless base constructor, so event data starts from the base class
        /// defaults.
        /// </summary>
        public StubUpdateInfoEventArgs() {
            this.InitializeStub();
        }
        
        public bool CallBase {
            get {
                return this.___callBase;
            }
            set {
                this.___callBase = value;
            }
        }
        
        /// <summary>
        /// Empty because this stub declares no delegate fields to set up.
        /// </summary>
        private void InitializeStub() {
        }

        /// <summary>
        /// Gets or sets the behavior of the stub. This can be used to define the common stub behavior of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubBehavior InstanceBehavior {
            get {
                // A null field falls back to the current shared behavior.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(___instanceBehavior);
            }
            set {
                ___instanceBehavior = value;
            }
        }

        /// <summary>
        /// Gets or sets the observer, which is notified when a method of the stub is called. This can be used to get all method calls of all methods of the stub.
        /// </summary>
        public Microsoft.QualityTools.Testing.Fakes.Stubs.IStubObserver InstanceObserver {
            get {
                // A null field falls back to the current shared observer.
                return Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(___instanceObserver);
            }
            set {
                ___instanceObserver = value;
            }
        }
    }
}
