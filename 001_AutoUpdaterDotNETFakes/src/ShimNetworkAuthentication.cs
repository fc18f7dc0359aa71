#pragma warning disable 1591

namespace AutoUpdaterDotNET.Fakes {
    
    
    /// <summary>Corrección de compatibilidad (shim) de clase para NetworkAuthentication</summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de NetworkAuthentication")]
    [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimClassAttribute(typeof(global::AutoUpdaterDotNET.NetworkAuthentication))]
    public class ShimNetworkAuthentication : global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.NetworkAuthentication> {
        
        /// <summary>
        /// ShimBase supplies Instance; use the other constructor to detour an existing object.
        /// </summary>
        public ShimNetworkAuthentication() {}
        
        public ShimNetworkAuthentication(global::AutoUpdaterDotNET.NetworkAuthentication instance) : 
                base(instance) {}
        
        /// <summary>
        /// CurrentProxy sends calls to members with no shim to the real NetworkAuthentication code.
        /// </summary>
        public static new void BehaveAsCurrent() {
            Behavior = global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        /// NotImplemented makes calls to members with no shim throw.
        /// </summary>
        public static new void BehaveAsNotImplemented() {
            Behavior = global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>Establece el comportamiento de la corrección de compatibilidad (shim) de clase.</summary>
        public static global::Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior {
            set {
                // Type-level and write-only, like the same property on the other shim classes.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.NetworkAuthentication), value);
            }
        }
        
        #region Bind methods
        
        /// <summary>Método Bind para la corrección de compatibilidad (shim) de ShimNetworkAuthentication</summary>
        public ShimNetworkAuthentication Bind(global::AutoUpdaterDotNET.IAuthentication target) {
            // Rejects a null target before ShimRuntime.Bind is reached.
            if ((target == null)) {
                throw new global::System.ArgumentNullException("target");
            }
            // Keyed on IAuthentication, so the IAuthentication members of the wrapped object are
            // served by target; returning this allows chaining.
            global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.NetworkAuthentication, ShimNetworkAuthentication, global::AutoUpdaterDotNET.IAuthentication>(this, target);
            return this;
        }
        #endregion

        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método .ctor relacionada con NetworkAuthentication.</summary>
        public static global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.NetworkAuthentication, string, string> ConstructorStringString {
            [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute(".ctor", 20)]
            set {
                // The delegate gets the object under construction followed by the two constructor
                // strings, in the order the void, string and string type list declares them.
                global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.NetworkAuthentication), null, ".ctor", typeof(void), typeof(string), typeof(string));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_Password relacionada con NetworkAuthentication.</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<string> PasswordGet {
            // 36 in the attribute pairs with SetShimNonPublicInstance, just as 20 pairs with
            // SetShimPublicInstance elsewhere. As BindingFlags these read Instance (4) + NonPublic
            // (32) = 36 against Instance (4) + Public (16) = 20. If the getter's visibility
            // changes, both must change together.
            [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("get_Password", 36)]
            set {
                // Uncurrify adds an ignored NetworkAuthentication parameter to the Func<string>,
                // and this.Instance confines the fake password to the wrapped object.
                global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(global::Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.NetworkAuthentication, string>(value), typeof(global::AutoUpdaterDotNET.NetworkAuthentication), this.Instance, "get_Password", typeof(string));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método get_Username relacionada con NetworkAuthentication.</summary>
        public global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<string> UsernameGet {
            [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("get_Username", 36)]
            set {
                // Same as PasswordGet but for get_Username; both are non-public, so the public
                // registration call would not describe them.
                global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(global::Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.NetworkAuthentication, string>(value), typeof(global::AutoUpdaterDotNET.NetworkAuthentication), this.Instance, "get_Username", typeof(string));
            }
        }
        
        /// <summary>Corrección de compatibilidad (shim) de ShimNetworkAuthentication para todas las instancias.</summary>
        public static class AllInstances {
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de Apply(MyWebClient ByRef)</summary>
            public static global::Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref1Action2<global::AutoUpdaterDotNET.NetworkAuthentication, global::AutoUpdaterDotNET.MyWebClient> ApplyMyWebClientRef {
                // Ref1Action2 is needed because a plain Action cannot declare a ref parameter, and
                // MakeByRefType makes the registered signature read Apply(ref MyWebClient).
                // Without it the registration would describe a by-value parameter, which does not
                // match Apply.
                [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("Apply", 20)]
                set {
                    global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.NetworkAuthentication), null, "Apply", typeof(void), typeof(global::AutoUpdaterDotNET.MyWebClient).MakeByRefType());
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_Password</summary>
            public static global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.NetworkAuthentication, string> PasswordGet {
                [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("get_Password", 36)]
                set {
                    // The delegate receives the NetworkAuthentication explicitly because the null
                    // instance makes it serve every object of the type.
                    global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.NetworkAuthentication), null, "get_Password", typeof(string));
                }
            }
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de get_Username</summary>
            public static global::Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.NetworkAuthentication, string> UsernameGet {
                [global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethodAttribute("get_Username", 36)]
                set {
                    // Type-wide counterpart of UsernameGet, registered through the same non-public
                    // path.
                    global::Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.NetworkAuthentication), null, "get_Username", typeof(string));
                }
            }
        }
    }
}
