/*
 * Lets tests detour AutoUpdaterDotNET.ParseUpdateInfoEventArgs under Microsoft Fakes. Its
 * constructor taking a string can be shimmed, along with the RemoteData getter and both accessors
 * of UpdateInfo. Each setter passes a delegate, the member name and its signature types to
 * ShimRuntime. Instance properties key the detour on the wrapped object. The static constructor
 * shim and AllInstances key it on the type with a null instance, so they reach every object.
 * Behavior and the two Behave methods decide what members without a shim do.
 */
namespace AutoUpdaterDotNET.Fakes {
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>Corrección de compatibilidad (shim) de clase para ParseUpdateInfoEventArgs</summary>
    [System.Diagnostics.DebuggerNonUserCode()]
    [System.Diagnostics.DebuggerDisplay("Correcciones de compatibilidad (shim) de ParseUpdateInfoEventArgs")]
    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClass(typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs))]
    public class ShimParseUpdateInfoEventArgs : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs> {
        
        /// <summary>
        /// ShimBase supplies Instance; the other constructor wraps an existing event-args object.
        /// </summary>
        public ShimParseUpdateInfoEventArgs() {}
        
        /// <summary>
        /// Only this object's members are detoured through the instance-level properties of the
        /// resulting shim.
        /// </summary>
        public ShimParseUpdateInfoEventArgs(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs instance) : 
                base(instance) {}
        
        /// <summary>
        /// Members of ParseUpdateInfoEventArgs with no shim keep running their real code.
        /// </summary>
        public static new void BehaveAsCurrent() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        /// Members of ParseUpdateInfoEventArgs with no shim throw when called.
        /// </summary>
        public static new void BehaveAsNotImplemented() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>Establece el comportamiento de la corrección de compatibilidad (shim) de clase.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior {
            // Attaches the behavior to the type through ShimBehaviors.AttachToType; there is no
            // getter.
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), value);
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método .ctor relacionada con ParseUpdateInfoEventArgs.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, string> ConstructorString {
            // The delegate gets the object being built and the string passed to its constructor,
            // matching the void, string signature registered here.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod(".ctor", 20)]
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), null, ".ctor", typeof(void), typeof(string));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_RemoteData relacionada con ParseUpdateInfoEventArgs.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<string> RemoteDataGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_RemoteData", 20)]
            set {
                // Only the getter of RemoteData can be detoured from this class. The delegate's
                // string is what the wrapped object reports as RemoteData.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, string>(value), typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), this.Instance, "get_RemoteData", typeof(string));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_UpdateInfo relacionada con ParseUpdateInfoEventArgs.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<AutoUpdaterDotNET.UpdateInfoEventArgs> UpdateInfoGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_UpdateInfo", 20)]
            set {
                // A test can hand back a prepared UpdateInfoEventArgs here so that code reading
                // UpdateInfo sees that object regardless of what was stored.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, AutoUpdaterDotNET.UpdateInfoEventArgs>(value), typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), this.Instance, "get_UpdateInfo", typeof(AutoUpdaterDotNET.UpdateInfoEventArgs));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método set_UpdateInfo relacionada con ParseUpdateInfoEventArgs.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.UpdateInfoEventArgs> UpdateInfoSetUpdateInfoEventArgs {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_UpdateInfo", 20)]
            set {
                // The delegate receives whatever UpdateInfoEventArgs is assigned to the wrapped
                // object, which lets a test capture the value a handler sets.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, AutoUpdaterDotNET.UpdateInfoEventArgs>(value), typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), this.Instance, "set_UpdateInfo", typeof(void), typeof(AutoUpdaterDotNET.UpdateInfoEventArgs));
            }
        }
        
        /// <summary>Corrección de compatibilidad (shim) de ShimParseUpdateInfoEventArgs para todas las instancias.</summary>
        public static class AllInstances {
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_RemoteData</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, string> RemoteDataGet {
                // The delegate takes the ParseUpdateInfoEventArgs explicitly because the null
                // instance registration serves every object of the type.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_RemoteData", 20)]
                set {
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), null, "get_RemoteData", typeof(string));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_UpdateInfo</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, AutoUpdaterDotNET.UpdateInfoEventArgs> UpdateInfoGet {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_UpdateInfo", 20)]
                set {
                    // Type-wide counterpart of UpdateInfoGet; each ParseUpdateInfoEventArgs asked
                    // for UpdateInfo calls this delegate with itself as the first argument.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), null, "get_UpdateInfo", typeof(AutoUpdaterDotNET.UpdateInfoEventArgs));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de set_UpdateInfo</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs, AutoUpdaterDotNET.UpdateInfoEventArgs> UpdateInfoSetUpdateInfoEventArgs {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_UpdateInfo", 20)]
                set {
                    // Registered as set_UpdateInfo returning void with one UpdateInfoEventArgs
                    // parameter; the delegate gets the target object and the assigned value.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.ParseUpdateInfoEventArgs), null, "set_UpdateInfo", typeof(void), typeof(AutoUpdaterDotNET.UpdateInfoEventArgs));
                }
            }
        }
    }
}
