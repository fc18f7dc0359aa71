/*
 * Lets tests detour AutoUpdaterDotNET.PersistedValues under Microsoft Fakes: its parameterless
 * constructor and both accessors of RemindLaterAt and SkippedVersion. Every setter registers a
 * delegate with ShimRuntime under the member name, the return type and the parameter types.
 * Instance properties scope the detour to the wrapped object through this.Instance. The
 * constructor shim and AllInstances pass null and so cover every PersistedValues. Behavior,
 * BehaveAsCurrent and BehaveAsNotImplemented set what happens to members without a shim, which
 * lets a test fix the remembered values without the real store behind them.
 */
namespace AutoUpdaterDotNET.Fakes {
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>Corrección de compatibilidad (shim) de clase para PersistedValues</summary>
    [System.Diagnostics.DebuggerNonUserCode()]
    [System.Diagnostics.DebuggerDisplay("Correcciones de compatibilidad (shim) de PersistedValues")]
    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClass(typeof(global::AutoUpdaterDotNET.PersistedValues))]
    public class ShimPersistedValues : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.PersistedValues> {
        
        /// <summary>
        /// ShimBase supplies Instance; use the other constructor to detour a PersistedValues that
        /// already exists.
        /// </summary>
        public ShimPersistedValues() {}
        
        /// <summary>
        /// Shims set through the resulting object affect this PersistedValues alone.
        /// </summary>
        public ShimPersistedValues(global::AutoUpdaterDotNET.PersistedValues instance) : 
                base(instance) {}
        
        /// <summary>
        /// Members with no shim run the real PersistedValues code.
        /// </summary>
        public static new void BehaveAsCurrent() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        /// Members with no shim throw, so any unplanned read or write of a persisted value shows up
        /// in the test.
        /// </summary>
        public static new void BehaveAsNotImplemented() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>Establece el comportamiento de la corrección de compatibilidad (shim) de clase.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior {
            // Write-only and type-wide, through ShimBehaviors.AttachToType.
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.PersistedValues), value);
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método .ctor relacionada con PersistedValues.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.PersistedValues> Constructor {
            // The delegate receives the PersistedValues under construction; with a null instance
            // it applies to every one created while the shim is registered.
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod(".ctor", 20)]
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.PersistedValues), null, ".ctor", typeof(void));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_RemindLaterAt relacionada con PersistedValues.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.Nullable<System.DateTime>> RemindLaterAtGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_RemindLaterAt", 20)]
            set {
                // The return type is registered as Nullable<DateTime>, so the delegate may return
                // null as well as a date. A test can cover both the case with a reminder time and
                // the case without one.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.PersistedValues, System.Nullable<System.DateTime>>(value), typeof(global::AutoUpdaterDotNET.PersistedValues), this.Instance, "get_RemindLaterAt", typeof(System.Nullable<System.DateTime>));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método set_RemindLaterAt relacionada con PersistedValues.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.Nullable<System.DateTime>> RemindLaterAtSetNullableOfDateTime {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_RemindLaterAt", 20)]
            set {
                // The parameter type is Nullable<DateTime>, so assignments of null reach the
                // delegate as null rather than as a default DateTime.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.PersistedValues, System.Nullable<System.DateTime>>(value), typeof(global::AutoUpdaterDotNET.PersistedValues), this.Instance, "set_RemindLaterAt", typeof(void), typeof(System.Nullable<System.DateTime>));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_SkippedVersion relacionada con PersistedValues.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.Version> SkippedVersionGet {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_SkippedVersion", 20)]
            set {
                // Version is a reference type, so the delegate can return either a Version or null
                // to drive code that reads SkippedVersion.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.PersistedValues, System.Version>(value), typeof(global::AutoUpdaterDotNET.PersistedValues), this.Instance, "get_SkippedVersion", typeof(System.Version));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método set_SkippedVersion relacionada con PersistedValues.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<System.Version> SkippedVersionSetVersion {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_SkippedVersion", 20)]
            set {
                // Registered as set_SkippedVersion taking one Version; the delegate receives the
                // value the code under test tries to store on the wrapped object.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.PersistedValues, System.Version>(value), typeof(global::AutoUpdaterDotNET.PersistedValues), this.Instance, "set_SkippedVersion", typeof(void), typeof(System.Version));
            }
        }
        
        /// <summary>Corrección de compatibilidad (shim) de ShimPersistedValues para todas las instancias.</summary>
        public static class AllInstances {
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_RemindLaterAt</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.PersistedValues, System.Nullable<System.DateTime>> RemindLaterAtGet {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_RemindLaterAt", 20)]
                set {
                    // The PersistedValues comes in as the first argument because this registration
                    // covers every instance of the type.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.PersistedValues), null, "get_RemindLaterAt", typeof(System.Nullable<System.DateTime>));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de set_RemindLaterAt</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.PersistedValues, System.Nullable<System.DateTime>> RemindLaterAtSetNullableOfDateTime {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_RemindLaterAt", 20)]
                set {
                    // Type-wide counterpart of RemindLaterAtSetNullableOfDateTime; the delegate
                    // gets the target object and the Nullable<DateTime> being assigned.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.PersistedValues), null, "set_RemindLaterAt", typeof(void), typeof(System.Nullable<System.DateTime>));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_SkippedVersion</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.PersistedValues, System.Version> SkippedVersionGet {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("get_SkippedVersion", 20)]
                set {
                    // Each PersistedValues asked for SkippedVersion calls this delegate with
                    // itself as the first argument.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.PersistedValues), null, "get_SkippedVersion", typeof(System.Version));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de set_SkippedVersion</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.PersistedValues, System.Version> SkippedVersionSetVersion {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("set_SkippedVersion", 20)]
                set {
                    // The delegate gets the target object and the Version being assigned, with the
                    // void and Version type list matching set_SkippedVersion(Version).
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.PersistedValues), null, "set_SkippedVersion", typeof(void), typeof(System.Version));
                }
            }
        }
    }
}
