/*
 * Lets tests replace members of AutoUpdaterDotNET.AutoUpdater, and of its three nested delegate
 * types, with delegates they supply, through the Microsoft Fakes shim runtime. Each write-only
 * property passes its delegate to ShimRuntime along with the target type, the member name, the
 * return type and the exact parameter type list, so a member is chosen by its full signature and
 * not by name alone. Static members of AutoUpdater are registered with no receiver. The nested
 * shim classes register instance members either for the one delegate object held in base.Instance
 * or, through AllInstances, for every object of the type. Behavior setters attach a fallback
 * ShimBehavior to a whole type, and none of these registrations act outside an active
 * ShimsContext.
 */
namespace AutoUpdaterDotNET.Fakes
{
    #region ShimAutoUpdater

    /// <summary>
    /// Correcciones de compatibilidad (shim) de AutoUpdater
    /// </summary>
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de AutoUpdater")]
    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClassAttribute(typeof(global::AutoUpdaterDotNET.AutoUpdater))]
    public sealed class ShimAutoUpdater : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase
    {
        
        /// <summary>
        /// Private, so the class is never instantiated and its AutoUpdater shims are reached only
        /// through the static properties below. The base constructor records AutoUpdater as the
        /// type these shims belong to.
        /// </summary>
        private ShimAutoUpdater() : 
                base(typeof(global::AutoUpdaterDotNET.AutoUpdater))
        {
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.add_ApplicationExitEvent(AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler> ApplicationExitEventAddAutoUpdaterApplicationExitEventHandler
        {
            // The attribute names the member this setter replaces: the add accessor of the
            // ApplicationExitEvent event. Shimming it intercepts subscription to the event, not
            // the raising of the event.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("add_ApplicationExitEvent", 24)]
            set
            {
                // Registers value as the body of the public static add_ApplicationExitEvent that
                // takes one ApplicationExitEventHandler. A handler that code under test subscribes
                // goes to value in place of the real accessor, so a test can keep the handler and
                // call it when it chooses.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "add_ApplicationExitEvent", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.remove_ApplicationExitEvent(AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler> ApplicationExitEventRemoveAutoUpdaterApplicationExitEventHandler
        {
            // Targets the remove accessor of the same event; the name string here and in the
            // setter must match the accessor exactly.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("remove_ApplicationExitEvent", 24)]
            set
            {
                // Counterpart of the add shim. Unsubscriptions reach value with the handler being
                // removed, so a test that kept a handler on add can check that the same handler is
                // later removed.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "remove_ApplicationExitEvent", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler)});
            }
        }
        
        /// <summary>
        /// Sets the current behavior of the AutoUpdater type to be CurrentProxy
        /// </summary>
        public static void BehaveAsCurrent()
        {
            // Both helpers write through the Behavior setter below, so each one ends in a single
            // AttachToType call with a different preset from ShimBehaviors.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        /// Sets the current behavior of the AutoUpdater type to be NotImplemented
        /// </summary>
        public static void BehaveAsNotImplemented()
        {
            // With this preset, AutoUpdater members that have no delegate of their own throw when
            // called instead of running their own code, which shows a test which calls it failed
            // to shim.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>
        /// Sets the IShimBehavior to apply to the type
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
        {
            // Write-only: the type-wide behavior can be attached from here but not read back
            // through this class.
            set
            {
                // Ties value to AutoUpdater as a whole. It is the fallback the runtime uses for
                // members of that type that no property here has given a delegate.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.AutoUpdater), value);
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.add_CheckForUpdateEvent(AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler> CheckForUpdateEventAddAutoUpdaterCheckForUpdateEventHandler
        {
            // Same add-accessor pattern as the ApplicationExitEvent pair, applied to the
            // CheckForUpdateEvent event.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("add_CheckForUpdateEvent", 24)]
            set
            {
                // The runtime looks the accessor up by this name together with the one
                // CheckForUpdateEventHandler parameter type and the void return type; all three
                // have to agree with the real accessor.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "add_CheckForUpdateEvent", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.remove_CheckForUpdateEvent(AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler> CheckForUpdateEventRemoveAutoUpdaterCheckForUpdateEventHandler
        {
            // Remove accessor of CheckForUpdateEvent, taking the same handler type as the add shim
            // above.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("remove_CheckForUpdateEvent", 24)]
            set
            {
                // value receives each handler that code under test detaches from
                // CheckForUpdateEvent, in place of the real removal.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "remove_CheckForUpdateEvent", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckUpdate(System.Reflection.Assembly)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.Reflection.Assembly, object> CheckUpdateAssembly
        {
            // CheckUpdate is not public, so this setter uses SetShimNonPublicStatic where the
            // event accessors use SetShimPublicStatic. Across this class, members set through the
            // non-public call carry 40 in the attribute and those set through the public call
            // carry 24.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("CheckUpdate", 40)]
            set
            {
                // value receives the Assembly passed to CheckUpdate, and whatever it returns
                // replaces CheckUpdate's result. The declared return type is object, so the
                // delegate may hand back any object.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "CheckUpdate", typeof(object), new System.Type[] {
                            typeof(System.Reflection.Assembly)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.DownloadUpdate(AutoUpdaterDotNET.UpdateInfoEventArgs)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<AutoUpdaterDotNET.UpdateInfoEventArgs, bool> DownloadUpdateUpdateInfoEventArgs
        {
            // Public static DownloadUpdate, shimmed with a Func that takes the update details and
            // yields a bool.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("DownloadUpdate", 24)]
            set
            {
                // The bool that value returns for the given UpdateInfoEventArgs becomes
                // DownloadUpdate's result. A test can force either outcome without
                // DownloadUpdate's own body running.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "DownloadUpdate", typeof(bool), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.Exit()
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action Exit
        {
            // Exit takes no arguments, so a plain Action with no type parameters stands in for it.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Exit", 40)]
            set
            {
                // An empty Type array selects the parameterless Exit. Shimming it lets a test see
                // that the exit path was reached without the real Exit body running.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "Exit", typeof(void), new System.Type[0]);
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.GetAttribute(System.Reflection.Assembly, System.Type)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.Reflection.Assembly, System.Type, System.Attribute> GetAttributeAssemblyType
        {
            // GetAttribute is non-public and takes two parameters, so its Func carries three type
            // arguments, the last being the result.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("GetAttribute", 40)]
            set
            {
                // The order of the Type array, Assembly then Type, matches the Func's first two
                // type arguments. The Attribute that value returns is used in place of the real
                // lookup.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "GetAttribute", typeof(System.Attribute), new System.Type[] {
                            typeof(System.Reflection.Assembly),
                            typeof(System.Type)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.GetUserAgent()
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<string> GetUserAgent
        {
            // Func<string> with no inputs, matching the parameterless GetUserAgent.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("GetUserAgent", 40)]
            set
            {
                // While this shim is in place, each call to GetUserAgent returns whatever string
                // value produces.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "GetUserAgent", typeof(string), new System.Type[0]);
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.GetWebClient(System.Uri, AutoUpdaterDotNET.IAuthentication)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.Uri, AutoUpdaterDotNET.IAuthentication, AutoUpdaterDotNET.MyWebClient> GetWebClientUriIAuthentication
        {
            // GetWebClient builds the web client from a Uri and an IAuthentication; this Func
            // replaces that construction.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("GetWebClient", 40)]
            set
            {
                // value receives the Uri and the IAuthentication in that order and must return a
                // MyWebClient, the declared return type. That lets a test supply its own client
                // object.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "GetWebClient", typeof(global::AutoUpdaterDotNET.MyWebClient), new System.Type[] {
                            typeof(System.Uri),
                            typeof(global::AutoUpdaterDotNET.IAuthentication)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.add_ParseUpdateInfoEvent(AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler> ParseUpdateInfoEventAddAutoUpdaterParseUpdateInfoHandler
        {
            // Add accessor of ParseUpdateInfoEvent; its handler type is the nested
            // ParseUpdateInfoHandler shimmed further down.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("add_ParseUpdateInfoEvent", 24)]
            set
            {
                // Subscriptions to ParseUpdateInfoEvent reach value instead of the real accessor.
                // A test can capture the parsing handler and drive it with its own
                // ParseUpdateInfoEventArgs.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "add_ParseUpdateInfoEvent", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.remove_ParseUpdateInfoEvent(AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler> ParseUpdateInfoEventRemoveAutoUpdaterParseUpdateInfoHandler
        {
            // Remove accessor paired with the add accessor above.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("remove_ParseUpdateInfoEvent", 24)]
            set
            {
                // Detaching a ParseUpdateInfoHandler calls value with that handler rather than
                // running the real remove accessor.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "remove_ParseUpdateInfoEvent", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.SetTimer(System.DateTime)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.DateTime> SetTimerDateTime
        {
            // SetTimer takes a DateTime and returns nothing, so an Action<DateTime> replaces it.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("SetTimer", 40)]
            set
            {
                // value receives the DateTime argument, so a test can record the requested time
                // while SetTimer's own body stays unrun.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "SetTimer", typeof(void), new System.Type[] {
                            typeof(System.DateTime)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ShowError(System.Exception)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.Exception> ShowErrorException
        {
            // Non-public ShowError, shimmed with an Action over the Exception it is given.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("ShowError", 40)]
            set
            {
                // value gets the Exception passed to ShowError. A test can collect errors here
                // instead of letting ShowError's own body run.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "ShowError", typeof(void), new System.Type[] {
                            typeof(System.Exception)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ShowUpdateForm(AutoUpdaterDotNET.UpdateInfoEventArgs)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.UpdateInfoEventArgs> ShowUpdateFormUpdateInfoEventArgs
        {
            // ShowUpdateForm is public, so this setter takes the public static path with the
            // UpdateInfoEventArgs parameter.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("ShowUpdateForm", 24)]
            set
            {
                // value receives the UpdateInfoEventArgs in place of the real ShowUpdateForm body,
                // so the update details can be inspected without showing anything.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "ShowUpdateForm", typeof(void), new System.Type[] {
                            typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.Start(System.Reflection.Assembly)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.Reflection.Assembly> StartAssembly
        {
            // Start has three overloads, and all three properties below carry the same method name
            // in their attribute; only the Type array in each setter tells them apart.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Start", 24)]
            set
            {
                // Matches only Start(Assembly). Setting it does not register anything for
                // Start(string, Assembly) or Start(string, NetworkCredential, Assembly).
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "Start", typeof(void), new System.Type[] {
                            typeof(System.Reflection.Assembly)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.Start(string, System.Reflection.Assembly)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<string, System.Reflection.Assembly> StartStringAssembly
        {
            // Second Start overload; same name, distinguished from the others by its parameter
            // list.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Start", 24)]
            set
            {
                // Matches only Start(string, Assembly). value receives the string first and the
                // Assembly second, as in the Type array.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "Start", typeof(void), new System.Type[] {
                            typeof(string),
                            typeof(System.Reflection.Assembly)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.Start(string, System.Net.NetworkCredential, System.Reflection.Assembly)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<string, System.Net.NetworkCredential, System.Reflection.Assembly> StartStringNetworkCredentialAssembly
        {
            // Third Start overload, the one that also carries a NetworkCredential.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Start", 24)]
            set
            {
                // All three types must line up with Action<string, NetworkCredential, Assembly>.
                // If an entry is reordered, this registration would describe a signature other
                // than the intended Start overload.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "Start", typeof(void), new System.Type[] {
                            typeof(string),
                            typeof(System.Net.NetworkCredential),
                            typeof(System.Reflection.Assembly)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.StartUpdate(object)
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<object, bool> StartUpdateObject
        {
            // StartUpdate is non-public and returns bool, so a Func<object, bool> replaces it.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("StartUpdate", 40)]
            set
            {
                // value receives the object argument unchanged, and its bool becomes StartUpdate's
                // result.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), "StartUpdate", typeof(bool), new System.Type[] {
                            typeof(object)});
            }
        }
        
        /// <summary>
        /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater..cctor()
        /// </summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action StaticConstructor
        {
            // .cctor is AutoUpdater's static constructor, shimmed here with a parameterless
            // Action.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute(".cctor", 40)]
            set
            {
                // The runtime runs a type's static constructor at most once. This shim therefore
                // has an effect only if it is set before AutoUpdater is first initialized.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicStatic(value, typeof(global::AutoUpdaterDotNET.AutoUpdater), ".cctor", typeof(void), new System.Type[0]);
            }
        }
        
        /// <summary>
        /// Correcciones de compatibilidad (shim) de ApplicationExitEventHandler
        /// </summary>
        [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de ApplicationExitEventHandler")]
        [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClassAttribute(typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler))]
        public class ShimApplicationExitEventHandler : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler>
        {
            
            /// <summary>
            /// No delegate object is supplied here, so the instance setters below pass whatever
            /// base.Instance the ShimBase holds.
            /// </summary>
            public ShimApplicationExitEventHandler()
            {
            }
            
            /// <summary>
            /// Binds this shim to one existing ApplicationExitEventHandler. The instance setters
            /// then pass that object as base.Instance, so their delegates affect it alone.
            /// </summary>
            public ShimApplicationExitEventHandler(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler instance) : 
                    base(instance)
            {
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.BeginInvoke(System.AsyncCallback, object)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.AsyncCallback, object, System.IAsyncResult> BeginInvokeAsyncCallbackObject
            {
                // Per-instance BeginInvoke with the AsyncCallback and state object of the
                // delegate's asynchronous call pattern.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("BeginInvoke", 20)]
                set
                {
                    // Uncurrify turns value, which has no receiver parameter, into a delegate that
                    // also takes the ApplicationExitEventHandler as its first argument, the form
                    // SetShimPublicInstance expects. base.Instance confines the registration to
                    // that one object.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, System.AsyncCallback, object, System.IAsyncResult>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), base.Instance, "BeginInvoke", typeof(System.IAsyncResult), new System.Type[] {
                                typeof(System.AsyncCallback),
                                typeof(object)});
                }
            }
            
            /// <summary>
            /// Sets the current behavior of the ApplicationExitEventHandler type to be CurrentProxy
            /// </summary>
            public static void BehaveAsCurrent()
            {
                // Same preset as on AutoUpdater, but attached to the ApplicationExitEventHandler
                // type rather than to AutoUpdater.
                Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
            }
            
            /// <summary>
            /// Sets the current behavior of the ApplicationExitEventHandler type to be NotImplemented
            /// </summary>
            public static void BehaveAsNotImplemented()
            {
                // Unshimmed members of ApplicationExitEventHandler throw under this preset.
                Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
            }
            
            /// <summary>
            /// Sets the IShimBehavior to apply to the type
            /// </summary>
            public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
            {
                // Type-wide and static, so it is shared by every ShimApplicationExitEventHandler
                // rather than tied to one instance.
                set
                {
                    // Attaches value to the delegate type. It acts as the fallback for its members
                    // that have no delegate of their own.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), value);
                }
            }
            
            /// <summary>
            /// ApplicationExitEventHandler, like every delegate, implements ICloneable. This Bind
            /// routes that interface's members on base.Instance to target and returns this, so
            /// calls can be chained.
            /// </summary>
            public ShimAutoUpdater.ShimApplicationExitEventHandler Bind(System.ICloneable target)
            {
                // A null target is rejected here, before anything reaches ShimRuntime.
                if ((target == null))
                {
                    throw new System.ArgumentNullException("target");
                }
                // The generic arguments fix the shimmed type, this shim class and the interface
                // being bound, so only ICloneable members are redirected.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, ShimAutoUpdater.ShimApplicationExitEventHandler, System.ICloneable>(this, target);
                return this;
            }
            
            /// <summary>
            /// Same as the ICloneable overload, for ISerializable, which every delegate also
            /// implements; each Bind covers one interface.
            /// </summary>
            public ShimAutoUpdater.ShimApplicationExitEventHandler Bind(System.Runtime.Serialization.ISerializable target)
            {
                if ((target == null))
                {
                    throw new System.ArgumentNullException("target");
                }
                // Binds only the ISerializable members; an earlier ICloneable binding on this shim
                // is a separate registration.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, ShimAutoUpdater.ShimApplicationExitEventHandler, System.Runtime.Serialization.ISerializable>(this, target);
                return this;
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler(object, System.IntPtr)
            /// </summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, object, System.IntPtr> ConstructorObjectIntPtr
            {
                // (object, IntPtr) is the constructor every delegate type has, taking the target
                // object and a method pointer.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute(".ctor", 20)]
                set
                {
                    // The instance argument is null, so the registration covers every construction
                    // of the type. value receives the new delegate as its first argument, followed
                    // by the target and the pointer.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), null, ".ctor", typeof(void), new System.Type[] {
                                typeof(object),
                                typeof(System.IntPtr)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.EndInvoke(System.IAsyncResult)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.IAsyncResult> EndInvokeIAsyncResult
            {
                // Per-instance EndInvoke, completing an asynchronous call started through
                // BeginInvoke.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("EndInvoke", 20)]
                set
                {
                    // Uncurrify adds the receiver in front of the IAsyncResult, and base.Instance
                    // limits the effect to this shim's delegate object.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, System.IAsyncResult>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), base.Instance, "EndInvoke", typeof(void), new System.Type[] {
                                typeof(System.IAsyncResult)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.Invoke()
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action Invoke
            {
                // Invoke is the call made when this handler is raised; it takes no arguments.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Invoke", 20)]
                set
                {
                    // With an empty Type array and base.Instance, value runs in place of Invoke
                    // only when this particular handler object is invoked.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), base.Instance, "Invoke", typeof(void), new System.Type[0]);
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para todas las instancias de AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler
            /// </summary>
            public static class AllInstances
            {
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.BeginInvoke(System.AsyncCallback, object)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, System.AsyncCallback, object, System.IAsyncResult> BeginInvokeAsyncCallbackObject
                {
                    // AllInstances counterpart of BeginInvoke; its Func lists the receiver as its
                    // first type argument.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("BeginInvoke", 20)]
                    set
                    {
                        // Passes null instead of base.Instance, which registers value for every
                        // ApplicationExitEventHandler. value already takes the receiver itself, so
                        // no Uncurrify is needed.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), null, "BeginInvoke", typeof(System.IAsyncResult), new System.Type[] {
                                    typeof(System.AsyncCallback),
                                    typeof(object)});
                    }
                }
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.EndInvoke(System.IAsyncResult)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler, System.IAsyncResult> EndInvokeIAsyncResult
                {
                    // EndInvoke for all instances; the receiver arrives as the Action's first
                    // argument.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("EndInvoke", 20)]
                    set
                    {
                        // A null instance with the single IAsyncResult parameter type covers
                        // EndInvoke on every object of the type.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), null, "EndInvoke", typeof(void), new System.Type[] {
                                    typeof(System.IAsyncResult)});
                    }
                }
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler.Invoke()
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler> Invoke
                {
                    // Invoke for all instances; the only argument value gets is the handler being
                    // invoked.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Invoke", 20)]
                    set
                    {
                        // Useful when a test cannot reach the handler object itself, since every
                        // raised ApplicationExitEventHandler goes through value.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ApplicationExitEventHandler), null, "Invoke", typeof(void), new System.Type[0]);
                    }
                }
            }
        }
        
        /// <summary>
        /// Correcciones de compatibilidad (shim) de CheckForUpdateEventHandler
        /// </summary>
        [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de CheckForUpdateEventHandler")]
        [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClassAttribute(typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler))]
        public class ShimCheckForUpdateEventHandler : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler>
        {
            
            /// <summary>
            /// Mirrors the ApplicationExitEventHandler shim; the instance setters pass whatever
            /// base.Instance the base holds.
            /// </summary>
            public ShimCheckForUpdateEventHandler()
            {
            }
            
            /// <summary>
            /// Ties the instance-level setters below to this one CheckForUpdateEventHandler.
            /// </summary>
            public ShimCheckForUpdateEventHandler(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler instance) : 
                    base(instance)
            {
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.BeginInvoke(AutoUpdaterDotNET.UpdateInfoEventArgs, System.AsyncCallback, object)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.UpdateInfoEventArgs, System.AsyncCallback, object, System.IAsyncResult> BeginInvokeUpdateInfoEventArgsAsyncCallbackObject
            {
                // BeginInvoke here carries the UpdateInfoEventArgs in front of the callback and
                // state, because the handler itself takes that argument.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("BeginInvoke", 20)]
                set
                {
                    // Uncurrify adds the CheckForUpdateEventHandler receiver in front of the three
                    // arguments. The Type array lists them in the same order as the Func's type
                    // arguments.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, global::AutoUpdaterDotNET.UpdateInfoEventArgs, System.AsyncCallback, object, System.IAsyncResult>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), base.Instance, "BeginInvoke", typeof(System.IAsyncResult), new System.Type[] {
                                typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs),
                                typeof(System.AsyncCallback),
                                typeof(object)});
                }
            }
            
            /// <summary>
            /// Sets the current behavior of the CheckForUpdateEventHandler type to be CurrentProxy
            /// </summary>
            public static void BehaveAsCurrent()
            {
                // Preset applied to the CheckForUpdateEventHandler type through the Behavior
                // setter below.
                Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
            }
            
            /// <summary>
            /// Sets the current behavior of the CheckForUpdateEventHandler type to be NotImplemented
            /// </summary>
            public static void BehaveAsNotImplemented()
            {
                // Unshimmed members of CheckForUpdateEventHandler throw under this preset instead
                // of running.
                Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
            }
            
            /// <summary>
            /// Sets the IShimBehavior to apply to the type
            /// </summary>
            public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
            {
                // Static, so setting it from any instance of this shim class affects the whole
                // delegate type.
                set
                {
                    // The fallback behavior attached here applies to CheckForUpdateEventHandler
                    // alone, not to AutoUpdater or the other handler types.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), value);
                }
            }
            
            /// <summary>
            /// Routes ICloneable members of base.Instance to target and returns this for chaining.
            /// </summary>
            public ShimAutoUpdater.ShimCheckForUpdateEventHandler Bind(System.ICloneable target)
            {
                // Guards against a null target before the runtime is involved;
                // ArgumentNullException names the parameter.
                if ((target == null))
                {
                    throw new System.ArgumentNullException("target");
                }
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, ShimAutoUpdater.ShimCheckForUpdateEventHandler, System.ICloneable>(this, target);
                return this;
            }
            
            /// <summary>
            /// ISerializable overload; the null check and the chaining return work as in the
            /// ICloneable version.
            /// </summary>
            public ShimAutoUpdater.ShimCheckForUpdateEventHandler Bind(System.Runtime.Serialization.ISerializable target)
            {
                if ((target == null))
                {
                    throw new System.ArgumentNullException("target");
                }
                // Only ISerializable members of this handler object are redirected to target.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, ShimAutoUpdater.ShimCheckForUpdateEventHandler, System.Runtime.Serialization.ISerializable>(this, target);
                return this;
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler(object, System.IntPtr)
            /// </summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, object, System.IntPtr> ConstructorObjectIntPtr
            {
                // Shims construction of CheckForUpdateEventHandler from a target object and method
                // pointer.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute(".ctor", 20)]
                set
                {
                    // Null instance: value runs for each new CheckForUpdateEventHandler and
                    // receives it first, then the object and the IntPtr.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), null, ".ctor", typeof(void), new System.Type[] {
                                typeof(object),
                                typeof(System.IntPtr)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.EndInvoke(System.IAsyncResult)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.IAsyncResult> EndInvokeIAsyncResult
            {
                // Per-instance EndInvoke for this handler.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("EndInvoke", 20)]
                set
                {
                    // Uncurrify supplies the receiver slot the runtime expects; value itself sees
                    // only the IAsyncResult.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, System.IAsyncResult>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), base.Instance, "EndInvoke", typeof(void), new System.Type[] {
                                typeof(System.IAsyncResult)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.Invoke(AutoUpdaterDotNET.UpdateInfoEventArgs)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.UpdateInfoEventArgs> InvokeUpdateInfoEventArgs
            {
                // Invoke takes one UpdateInfoEventArgs, so the per-instance shim is an Action over
                // that type.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Invoke", 20)]
                set
                {
                    // When this handler object is raised, value receives the UpdateInfoEventArgs
                    // instead of the handler's own target method running.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, global::AutoUpdaterDotNET.UpdateInfoEventArgs>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), base.Instance, "Invoke", typeof(void), new System.Type[] {
                                typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para todas las instancias de AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler
            /// </summary>
            public static class AllInstances
            {
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.BeginInvoke(AutoUpdaterDotNET.UpdateInfoEventArgs, System.AsyncCallback, object)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, global::AutoUpdaterDotNET.UpdateInfoEventArgs, System.AsyncCallback, object, System.IAsyncResult> BeginInvokeUpdateInfoEventArgsAsyncCallbackObject
                {
                    // All-instances BeginInvoke, with the handler, the UpdateInfoEventArgs, the
                    // callback and the state as inputs, and IAsyncResult as the result.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("BeginInvoke", 20)]
                    set
                    {
                        // null as the instance widens the registration to every
                        // CheckForUpdateEventHandler; the parameter types must still match
                        // BeginInvoke exactly.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), null, "BeginInvoke", typeof(System.IAsyncResult), new System.Type[] {
                                    typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs),
                                    typeof(System.AsyncCallback),
                                    typeof(object)});
                    }
                }
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.EndInvoke(System.IAsyncResult)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, System.IAsyncResult> EndInvokeIAsyncResult
                {
                    // All-instances EndInvoke; the receiver comes first, then the IAsyncResult.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("EndInvoke", 20)]
                    set
                    {
                        // Registers value for EndInvoke on every object of the type, with a void
                        // return.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), null, "EndInvoke", typeof(void), new System.Type[] {
                                    typeof(System.IAsyncResult)});
                    }
                }
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler.Invoke(AutoUpdaterDotNET.UpdateInfoEventArgs)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler, global::AutoUpdaterDotNET.UpdateInfoEventArgs> InvokeUpdateInfoEventArgs
                {
                    // All-instances Invoke, receiving each raised handler and its
                    // UpdateInfoEventArgs.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Invoke", 20)]
                    set
                    {
                        // Lets a test observe every UpdateInfoEventArgs delivered through any
                        // CheckForUpdateEventHandler without binding each one.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.CheckForUpdateEventHandler), null, "Invoke", typeof(void), new System.Type[] {
                                    typeof(global::AutoUpdaterDotNET.UpdateInfoEventArgs)});
                    }
                }
            }
        }
        
        /// <summary>
        /// Correcciones de compatibilidad (shim) de ParseUpdateInfoHandler
        /// </summary>
        [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de ParseUpdateInfoHandler")]
        [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClassAttribute(typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler))]
        public class ShimParseUpdateInfoHandler : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler>
        {
            
            /// <summary>
            /// Same construction pattern as the other two handler shims, here for
            /// ParseUpdateInfoHandler.
            /// </summary>
            public ShimParseUpdateInfoHandler()
            {
            }
            
            /// <summary>
            /// Binds this shim to a single ParseUpdateInfoHandler, which becomes base.Instance for
            /// the setters below.
            /// </summary>
            public ShimParseUpdateInfoHandler(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler instance) : 
                    base(instance)
            {
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.BeginInvoke(AutoUpdaterDotNET.ParseUpdateInfoEventArgs, System.AsyncCallback, object)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, System.AsyncCallback, object, System.IAsyncResult> BeginInvokeParseUpdateInfoEventArgsAsyncCallbackObject
            {
                // BeginInvoke for this handler takes a ParseUpdateInfoEventArgs ahead of the
                // callback and state.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("BeginInvoke", 20)]
                set
                {
                    // Uncurrify inserts the ParseUpdateInfoHandler receiver, and base.Instance
                    // restricts the registration to this one object.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, System.AsyncCallback, object, System.IAsyncResult>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), base.Instance, "BeginInvoke", typeof(System.IAsyncResult), new System.Type[] {
                                typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs),
                                typeof(System.AsyncCallback),
                                typeof(object)});
                }
            }
            
            /// <summary>
            /// Sets the current behavior of the ParseUpdateInfoHandler type to be CurrentProxy
            /// </summary>
            public static void BehaveAsCurrent()
            {
                // Type-wide preset for ParseUpdateInfoHandler, written through Behavior like the
                // other shim classes.
                Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
            }
            
            /// <summary>
            /// Sets the current behavior of the ParseUpdateInfoHandler type to be NotImplemented
            /// </summary>
            public static void BehaveAsNotImplemented()
            {
                // Under this preset, unshimmed ParseUpdateInfoHandler members throw instead of
                // running.
                Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
            }
            
            /// <summary>
            /// Sets the IShimBehavior to apply to the type
            /// </summary>
            public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
            {
                // Static setter, so it is not tied to the instance this shim object wraps.
                set
                {
                    // Attaches value as the fallback for ParseUpdateInfoHandler members that have
                    // no delegate of their own.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), value);
                }
            }
            
            /// <summary>
            /// ICloneable binding for this handler object; it returns this so setters can follow in
            /// one expression.
            /// </summary>
            public ShimAutoUpdater.ShimParseUpdateInfoHandler Bind(System.ICloneable target)
            {
                // Rejects a null target before the runtime call, matching the other Bind
                // overloads.
                if ((target == null))
                {
                    throw new System.ArgumentNullException("target");
                }
                // The generic arguments keep the redirection to ICloneable members of
                // ParseUpdateInfoHandler.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, ShimAutoUpdater.ShimParseUpdateInfoHandler, System.ICloneable>(this, target);
                return this;
            }
            
            /// <summary>
            /// ISerializable binding; a separate call from the ICloneable one, each covering its
            /// own interface.
            /// </summary>
            public ShimAutoUpdater.ShimParseUpdateInfoHandler Bind(System.Runtime.Serialization.ISerializable target)
            {
                if ((target == null))
                {
                    throw new System.ArgumentNullException("target");
                }
                // Redirects only ISerializable members of base.Instance to target.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, ShimAutoUpdater.ShimParseUpdateInfoHandler, System.Runtime.Serialization.ISerializable>(this, target);
                return this;
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler(object, System.IntPtr)
            /// </summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, object, System.IntPtr> ConstructorObjectIntPtr
            {
                // Constructor shim for ParseUpdateInfoHandler, keyed on the (object, IntPtr)
                // delegate constructor.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute(".ctor", 20)]
                set
                {
                    // The null instance makes this apply to each construction. value gets the new
                    // handler, the target object and the method pointer.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), null, ".ctor", typeof(void), new System.Type[] {
                                typeof(object),
                                typeof(System.IntPtr)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.EndInvoke(System.IAsyncResult)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.IAsyncResult> EndInvokeIAsyncResult
            {
                // Per-instance EndInvoke for ParseUpdateInfoHandler.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("EndInvoke", 20)]
                set
                {
                    // Uncurrify adds the receiver before the IAsyncResult so the runtime can match
                    // the instance method.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, System.IAsyncResult>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), base.Instance, "EndInvoke", typeof(void), new System.Type[] {
                                typeof(System.IAsyncResult)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.Invoke(AutoUpdaterDotNET.ParseUpdateInfoEventArgs)
            /// </summary>
            public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs> InvokeParseUpdateInfoEventArgs
            {
                // Invoke carries one ParseUpdateInfoEventArgs, so the per-instance shim is an
                // Action over that type.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Invoke", 20)]
                set
                {
                    // value replaces the invocation for this handler object only; other
                    // ParseUpdateInfoHandler objects keep their own behavior unless shimmed too.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(
                                Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs>(value), typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), base.Instance, "Invoke", typeof(void), new System.Type[] {
                                typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs)});
                }
            }
            
            /// <summary>
            /// Establece la implementación de código auxiliar (shim) para todas las instancias de AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler
            /// </summary>
            public static class AllInstances
            {
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.BeginInvoke(AutoUpdaterDotNET.ParseUpdateInfoEventArgs, System.AsyncCallback, object)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, System.AsyncCallback, object, System.IAsyncResult> BeginInvokeParseUpdateInfoEventArgsAsyncCallbackObject
                {
                    // All-instances BeginInvoke for ParseUpdateInfoHandler, receiver first and
                    // IAsyncResult as the result.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("BeginInvoke", 20)]
                    set
                    {
                        // null as the instance, with the three parameter types, registers value
                        // for BeginInvoke on every ParseUpdateInfoHandler.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), null, "BeginInvoke", typeof(System.IAsyncResult), new System.Type[] {
                                    typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs),
                                    typeof(System.AsyncCallback),
                                    typeof(object)});
                    }
                }
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.EndInvoke(System.IAsyncResult)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, System.IAsyncResult> EndInvokeIAsyncResult
                {
                    // All-instances EndInvoke; value sees the handler and the IAsyncResult.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("EndInvoke", 20)]
                    set
                    {
                        // Covers EndInvoke for each ParseUpdateInfoHandler, with a void return
                        // type.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), null, "EndInvoke", typeof(void), new System.Type[] {
                                    typeof(System.IAsyncResult)});
                    }
                }
                
                /// <summary>
                /// Establece la implementación de código auxiliar (shim) para AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler.Invoke(AutoUpdaterDotNET.ParseUpdateInfoEventArgs)
                /// </summary>
                public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler, global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs> InvokeParseUpdateInfoEventArgs
                {
                    // All-instances Invoke, receiving each raised ParseUpdateInfoHandler together
                    // with its ParseUpdateInfoEventArgs.
                    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Invoke", 20)]
                    set
                    {
                        // Lets a test see every ParseUpdateInfoEventArgs that goes through any
                        // ParseUpdateInfoHandler without knowing which handler objects exist.
                        Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.AutoUpdater.ParseUpdateInfoHandler), null, "Invoke", typeof(void), new System.Type[] {
                                    typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs)});
                    }
                }
            }
        }
    }
    #endregion
}
