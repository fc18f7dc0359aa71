/*
 * Lets tests detour AutoUpdaterDotNET.MyWebClient under Microsoft Fakes. Its constructor can be
 * shimmed, and so can its non-public GetWebResponse(WebRequest, IAsyncResult), either for one
 * wrapped client or for all clients. Bind hands the wrapped client's IComponent or IDisposable
 * members to another object. The static Behavior members choose what members with no shim do. All
 * effects are registrations held by ShimRuntime rather than fields of this class.
 */
namespace AutoUpdaterDotNET.Fakes {
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    using System.ComponentModel;
    
    
    /// <summary>Corrección de compatibilidad (shim) de clase para MyWebClient</summary>
    [System.Diagnostics.DebuggerNonUserCode()]
    [System.Diagnostics.DebuggerDisplay("Correcciones de compatibilidad (shim) de MyWebClient")]
    [Microsoft.QualityTools.Testing.Fakes.Shims.ShimClass(typeof(global::AutoUpdaterDotNET.MyWebClient))]
    public class ShimMyWebClient : Microsoft.QualityTools.Testing.Fakes.Shims.ShimBase<global::AutoUpdaterDotNET.MyWebClient> {
        
        /// <summary>
        /// ShimBase supplies Instance here; the other constructor wraps a client that already
        /// exists.
        /// </summary>
        public ShimMyWebClient() {}
        
        public ShimMyWebClient(global::AutoUpdaterDotNET.MyWebClient instance) : 
                base(instance) {}
        
        /// <summary>
        /// Unshimmed MyWebClient members run their real code once CurrentProxy is attached to the
        /// type.
        /// </summary>
        public static new void BehaveAsCurrent() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        /// Unshimmed MyWebClient members throw once NotImplemented is attached to the type.
        /// </summary>
        public static new void BehaveAsNotImplemented() {
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>Establece el comportamiento de la corrección de compatibilidad (shim) de clase.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior {
            set {
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.MyWebClient), value);
            }
        }
        
        #region Bind methods
        
        /// <summary>Método Bind para la corrección de compatibilidad (shim) de ShimMyWebClient</summary>
        public ShimMyWebClient Bind(System.ComponentModel.IComponent target) {
            // A null target is rejected with ArgumentNullException before anything is passed to
            // ShimRuntime.
            if ((target == null)) {
                throw new System.ArgumentNullException("target");
            }
            // The interface type argument tells ShimRuntime.Bind which set of members on the
            // wrapped client are served by target.
            Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.MyWebClient, ShimMyWebClient, System.ComponentModel.IComponent>(this, target);
            // Returns this so that both Bind overloads can be chained on one shim.
            return this;
        }
        
        /// <summary>Método Bind para la corrección de compatibilidad (shim) de ShimMyWebClient</summary>
        public ShimMyWebClient Bind(System.IDisposable target) {
            if ((target == null)) {
                throw new System.ArgumentNullException("target");
            }
            // Same check and binding as the IComponent overload, keyed on IDisposable instead.
            Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.MyWebClient, ShimMyWebClient, System.IDisposable>(this, target);
            return this;
        }
        #endregion
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método .ctor relacionada con MyWebClient.</summary>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.MyWebClient> Constructor {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod(".ctor", 20)]
            set {
                // The delegate runs with the MyWebClient being constructed as its argument and is
                // registered with a null instance because no object exists yet.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.MyWebClient), null, ".ctor", typeof(void));
            }
        }
        
        /// <summary>Obtiene o establece la corrección de compatibilidad (shim) de método GetWebResponse relacionada con MyWebClient.</summary>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.Net.WebRequest, System.IAsyncResult, System.Net.WebResponse> GetWebResponseWebRequestIAsyncResult {
            [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("GetWebResponse", 36)]
            set {
                // Registered through SetShimNonPublicInstance because GetWebResponse is not
                // public. The WebResponse return type followed by the WebRequest and IAsyncResult
                // parameter types selects the overload that takes an IAsyncResult.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.MyWebClient, System.Net.WebRequest, System.IAsyncResult, System.Net.WebResponse>(value), typeof(global::AutoUpdaterDotNET.MyWebClient), this.Instance, "GetWebResponse", typeof(System.Net.WebResponse), typeof(System.Net.WebRequest), typeof(System.IAsyncResult));
            }
        }
        
        /// <summary>Corrección de compatibilidad (shim) de ShimMyWebClient para todas las instancias.</summary>
        public static class AllInstances {
            
            /// <summary>Delegado para Corrección de compatibilidad (shim) de GetWebResponse</summary>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.MyWebClient, System.Net.WebRequest, System.IAsyncResult, System.Net.WebResponse> GetWebResponseWebRequestIAsyncResult {
                [Microsoft.QualityTools.Testing.Fakes.Shims.ShimMethod("GetWebResponse", 36)]
                set {
                    // The delegate receives the client, request and async result explicitly, since
                    // a null instance makes it apply to every MyWebClient.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.MyWebClient), null, "GetWebResponse", typeof(System.Net.WebResponse), typeof(System.Net.WebRequest), typeof(System.IAsyncResult));
                }
            }
        }
    }
}
