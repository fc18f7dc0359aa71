namespace AutoUpdaterDotNET.Fakes
{
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Instances;
    using Microsoft.QualityTools.Testing.Fakes.Shims;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>
    ///Correcciones de compatibilidad (shim) de CustomAuthentication
    ///</summary>
    [ShimClassAttribute(typeof(global::AutoUpdaterDotNET.CustomAuthentication))]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de CustomAuthentication")]
    public class ShimCustomAuthentication : ShimBase<global::AutoUpdaterDotNET.CustomAuthentication>
    {
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimCustomAuthentication"/> y la adapta al comportamiento actual del proxy.
        ///</summary>
        public ShimCustomAuthentication() { }
        
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimCustomAuthentication"/> y la adapta a la instancia especificada.
        ///</summary>
        /// <param name="instance">Instancia para la que se va a crear el shim.</param>
        public ShimCustomAuthentication(global::AutoUpdaterDotNET.CustomAuthentication instance) : 
                base(instance) { }

        /// <summary>
        ///Se debe invocar este método para indicar que se use la implementación actual del proxy.
        ///</summary>
        public static void BehaveAsCurrent()
        {
            // After this, any CustomAuthentication member without a replacement falls back to its
            // real code.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        ///Se debe invocar este método para indicar que se produzca una excepción "no implementado".
        ///</summary>
        public static void BehaveAsNotImplemented()
        {
            // After this, any CustomAuthentication member without a delegate throws a
            // not-implemented exception.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>
        ///Establece el método de comportamiento de shim para esta clase para cualquier instancia que se cree en lo sucesivo.
        ///</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
        {
            // This has a setter only; the behavior lives in the runtime and is attached to the
            // type.
            set
            {
                // The behavior is attached to the CustomAuthentication type, so it covers all
                // instances of it.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.CustomAuthentication), value);
            }
        }

        /// <summary>
        ///Enlaza los miembros de la interfaz especificada con este shim.
        ///</summary>
        /// <returns>
        ///Devuelve <see cref="ShimCustomAuthentication"/> configurado para este método.
        ///</returns>
        /// <param name="target">Instancia cuyos miembros de interfaz se enlazan.</param>
        public ShimCustomAuthentication Bind(global::AutoUpdaterDotNET.IAuthentication target)
        {
            // The cast to object keeps the null test a reference comparison.
            if((object)target == null)
            {
                // A null target fails before any member mapping happens.
                throw new global::System.ArgumentNullException("target");
            }
            // Calls made through IAuthentication on target are sent to the delegates configured on
            // this shim.
            Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.CustomAuthentication, ShimCustomAuthentication, global::AutoUpdaterDotNET.IAuthentication>(this, target);
            // The shim is returned so that setup calls can be chained.
            return this;
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CustomAuthentication.CustomAuthentication(string).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.CustomAuthentication, global::System.String> ConstructorString
        {
            // The delegate receives the object under construction and the single string argument.
            [ShimMethodAttribute(".ctor", 20)]
            set
            {
                // The one string in the Type array picks the CustomAuthentication(string)
                // constructor. A null instance means the shim applies to every construction.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CustomAuthentication), null, ".ctor", typeof(void), new global::System.Type[]{typeof(global::System.String)});
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.CustomAuthentication.get_HttpRequestHeaderAuthorizationValue().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> HttpRequestHeaderAuthorizationValueGet
        {
            // Flag 36 and the non-public registration below match this non-public getter.
            [ShimMethodAttribute("get_HttpRequestHeaderAuthorizationValue", 36)]
            set
            {
                // This is limited to the wrapped instance through Instance, after Uncurrify adds
                // the instance parameter.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.CustomAuthentication, global::System.String>(value), typeof(global::AutoUpdaterDotNET.CustomAuthentication), Instance, "get_HttpRequestHeaderAuthorizationValue", typeof(global::System.String), new global::System.Type[0]);
            }
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CustomAuthentication.ToString().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> ToString
        {
            // This hides object.ToString on the shim and detours only the wrapped object's
            // ToString.
            [ShimMethodAttribute("ToString", 20)]
            set
            {
                // The empty parameter list makes sure the parameterless ToString is the one
                // replaced.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.CustomAuthentication, global::System.String>(value), typeof(global::AutoUpdaterDotNET.CustomAuthentication), Instance, "ToString", typeof(global::System.String), new global::System.Type[0]);
            }
        }

        /// <summary>
        ///Representa los delegados Shim que se utilizan para acceder a los métodos de instancia a través de CustomAuthentication.AllInstances.
        ///</summary>
        public static class AllInstances
        {
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a CustomAuthentication.Apply(MyWebClient&).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref1Action2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref1Action2<global::AutoUpdaterDotNET.CustomAuthentication, AutoUpdaterDotNET.MyWebClient> ApplyMyWebClientRef
            {
                // The replacement receives the instance and then the MyWebClient by reference.
                [ShimMethodAttribute("Apply", 20)]
                set
                {
                    // MakeByRefType matches Apply's ref parameter; without it the method lookup
                    // fails.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CustomAuthentication), null, "Apply", typeof(void), new global::System.Type[]{typeof(AutoUpdaterDotNET.MyWebClient).MakeByRefType()});
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.CustomAuthentication.get_HttpRequestHeaderAuthorizationValue().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.CustomAuthentication, System.String> HttpRequestHeaderAuthorizationValueGet
            {
                // Every CustomAuthentication returns this delegate's result for the header value.
                [ShimMethodAttribute("get_HttpRequestHeaderAuthorizationValue", 36)]
                set
                {
                    // This must be registered as non-public, because that is how the getter is
                    // declared.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.CustomAuthentication), null, "get_HttpRequestHeaderAuthorizationValue", typeof(global::System.String), new global::System.Type[0]);
                }
            }

            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a CustomAuthentication.ToString().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.CustomAuthentication, System.String> ToString01
            {
                // The 01 suffix avoids a clash with the inherited object.ToString.
                [ShimMethodAttribute("ToString", 20)]
                set
                {
                    // With a null instance, the ToString replacement reaches all
                    // CustomAuthentication objects.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CustomAuthentication), null, "ToString", typeof(global::System.String), new global::System.Type[0]);
                }
            }
        }
    }
}
