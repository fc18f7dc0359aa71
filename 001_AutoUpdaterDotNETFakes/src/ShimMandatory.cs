/*
 * Lets tests running under Microsoft Fakes detour the constructor and the MinimumVersion,
 * UpdateMode and Value accessors of AutoUpdaterDotNET.Mandatory. Every setter here hands a
 * delegate to ShimRuntime together with the target type, the accessor's name and its return and
 * parameter types. That registration, not any field of this class, is the state a test changes.
 * Instance-level properties register against this.Instance, so only the wrapped object is
 * detoured. The static Constructor and the AllInstances members pass null and so reach every
 * Mandatory. Behavior, BehaveAsCurrent and BehaveAsNotImplemented decide what happens when a
 * member with no shim is called.
 */
namespace AutoUpdaterDotNET.Fakes {
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>Corrección de compatibilidad (shim) de clase para Mandatory</summary>
    [System.Diagnostics.DebuggerNonUserCode()]
    [System.Diagnostics.DebuggerDisplay("Correcciones de compatibilidad (shim) de Mandatory")]
    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClass(typeof(global::AutoUpdaterDotNET.Mandatory))]
    public class ShimMandatory : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.Mandatory> {
        
        /// <summary>
        /// Leaves it to ShimBase to supply Instance; use the other constructor when the object to
        /// detour already exists.
        /// </summary>
        public ShimMandatory() {}
        
        /// <summary>
        /// Wraps an existing Mandatory, so instance-level shims set through this object apply to
        /// that object alone and not to other Mandatory instances.
        /// </summary>
        public ShimMandatory(global::AutoUpdaterDotNET.Mandatory instance) : 
                base(instance) {}
        
        /// <summary>
        /// Attaches the CurrentProxy behavior to the whole Mandatory type, so members with no
        /// registered shim run their real code; 'new' hides the ShimBase member of the same name.
        /// </summary>
        public static new void BehaveAsCurrent() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        /// With NotImplemented attached, a call to any Mandatory member that has no shim registered
        /// throws instead of running real code, which surfaces calls a test did not plan for.
        /// </summary>
        public static new void BehaveAsNotImplemented() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>Establece el comportamiento de la corrección de compatibilidad (shim) de clase.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior {
            // The property is write-only: the behavior goes straight to ShimBehaviors.AttachToType
            // for the type, and nothing here can read back which behavior is in force.
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.Mandatory), value);
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método .ctor relacionada con Mandatory.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.Mandatory> Constructor {
            // The delegate receives the Mandatory under construction as its only argument; it is
            // registered with a null instance because no object exists yet to key it on.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod(".ctor", 20)]
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, ".ctor", typeof(void));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_MinimumVersion relacionada con Mandatory.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<string> MinimumVersionGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_MinimumVersion", 20)]
            set {
                // Uncurrify turns the parameterless Func<string> into a function that also takes
                // the Mandatory and ignores it, the form ShimRuntime stores. Passing this.Instance
                // scopes the detour to the wrapped object, and typeof(string) must match the real
                // getter's return type.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.Mandatory, string>(value), typeof(global::AutoUpdaterDotNET.Mandatory), this.Instance, "get_MinimumVersion", typeof(string));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método set_MinimumVersion relacionada con Mandatory.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<string> MinimumVersionSetString {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_MinimumVersion", 20)]
            set {
                // The type list gives the return type first and then the parameter types, so void
                // plus string describes set_MinimumVersion(string). If the property's type changes
                // in Mandatory, both the delegate type and this list must change with it.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.Mandatory, string>(value), typeof(global::AutoUpdaterDotNET.Mandatory), this.Instance, "set_MinimumVersion", typeof(void), typeof(string));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_UpdateMode relacionada con Mandatory.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<AutoUpdaterDotNET.Mode> UpdateModeGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_UpdateMode", 20)]
            set {
                // A test can return any Mode from this delegate, which lets code that branches on
                // UpdateMode be driven down each path without the real property.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.Mandatory, AutoUpdaterDotNET.Mode>(value), typeof(global::AutoUpdaterDotNET.Mandatory), this.Instance, "get_UpdateMode", typeof(AutoUpdaterDotNET.Mode));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método set_UpdateMode relacionada con Mandatory.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<AutoUpdaterDotNET.Mode> UpdateModeSetMode {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_UpdateMode", 20)]
            set {
                // Same registration pattern as the other setters, with Mode as the single
                // parameter type of set_UpdateMode.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.Mandatory, AutoUpdaterDotNET.Mode>(value), typeof(global::AutoUpdaterDotNET.Mandatory), this.Instance, "set_UpdateMode", typeof(void), typeof(AutoUpdaterDotNET.Mode));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_Value relacionada con Mandatory.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<bool> ValueGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_Value", 20)]
            set {
                // The delegate's bool becomes the result of Value for the wrapped object only;
                // other Mandatory instances keep their real getter unless AllInstances.ValueGet is
                // also set.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.Mandatory, bool>(value), typeof(global::AutoUpdaterDotNET.Mandatory), this.Instance, "get_Value", typeof(bool));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método set_Value relacionada con Mandatory.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<bool> ValueSetBoolean {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_Value", 20)]
            set {
                // The registration is keyed by the name "set_Value" plus void and bool, so a
                // rename of the property in Mandatory has to be carried into this string.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.Mandatory, bool>(value), typeof(global::AutoUpdaterDotNET.Mandatory), this.Instance, "set_Value", typeof(void), typeof(bool));
            }
        }
        
        /// <summary>Corrección de compatibilidad (shim) de ShimMandatory para todas las instancias.</summary>
        public static class AllInstances {
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_MinimumVersion</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.Mandatory, string> MinimumVersionGet {
                // These delegates take the Mandatory explicitly as their first argument:
                // registering with a null instance makes one delegate serve every Mandatory, so
                // the argument is the only way to tell which object was called.
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_MinimumVersion", 20)]
                set {
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, "get_MinimumVersion", typeof(string));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de set_MinimumVersion</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.Mandatory, string> MinimumVersionSetString {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_MinimumVersion", 20)]
                set {
                    // No Uncurrify here, because the delegate already has the (instance, value)
                    // shape that ShimRuntime stores.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, "set_MinimumVersion", typeof(void), typeof(string));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_UpdateMode</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.Mandatory, AutoUpdaterDotNET.Mode> UpdateModeGet {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_UpdateMode", 20)]
                set {
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, "get_UpdateMode", typeof(AutoUpdaterDotNET.Mode));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de set_UpdateMode</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.Mandatory, AutoUpdaterDotNET.Mode> UpdateModeSetMode {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_UpdateMode", 20)]
                set {
                    // A test can record the Mandatory and the Mode passed in to check which
                    // objects the code under test changed.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, "set_UpdateMode", typeof(void), typeof(AutoUpdaterDotNET.Mode));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_Value</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.Mandatory, bool> ValueGet {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_Value", 20)]
                set {
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, "get_Value", typeof(bool));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de set_Value</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.Mandatory, bool> ValueSetBoolean {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_Value", 20)]
                set {
                    // Type-wide counterpart of ValueSetBoolean; the delegate receives the target
                    // Mandatory and the bool being assigned.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.Mandatory), null, "set_Value", typeof(void), typeof(bool));
                }
            }
        }
    }
}
