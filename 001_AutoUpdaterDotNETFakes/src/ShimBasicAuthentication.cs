namespace AutoUpdaterDotNET.Fakes
{
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Instances;
    using Microsoft.QualityTools.Testing.Fakes.Shims;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>
    ///Correcciones de compatibilidad (shim) de BasicAuthentication
    ///</summary>
    [ShimClassAttribute(typeof(global::AutoUpdaterDotNET.BasicAuthentication))]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de BasicAuthentication")]
    public class ShimBasicAuthentication : ShimBase<global::AutoUpdaterDotNET.BasicAuthentication>
    {
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimBasicAuthentication"/> y la adapta al comportamiento actual del proxy.
        ///</summary>
        public ShimBasicAuthentication() { }
        
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimBasicAuthentication"/> y la adapta a la instancia especificada.
        ///</summary>
        /// <param name="instance">Instancia para la que se va a crear el shim.</param>
        public ShimBasicAuthentication(global::AutoUpdaterDotNET.BasicAuthentication instance) : 
                base(instance) { }

        /// <summary>
        ///Se debe invocar este método para indicar que se use la implementación actual del proxy.
        ///</summary>
        public static void BehaveAsCurrent()
        {
            // Attaching CurrentProxy makes every unshimmed member of BasicAuthentication run its
            // real code instead of a replacement.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        ///Se debe invocar este método para indicar que se produzca una excepción "no implementado".
        ///</summary>
        public static void BehaveAsNotImplemented()
        {
            // With NotImplemented attached, any BasicAuthentication member that has no delegate
            // set throws, so a test fails loudly when it touches something it did not arrange.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>
        ///Establece el método de comportamiento de shim para esta clase para cualquier instancia que se cree en lo sucesivo.
        ///</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
        {
            // The property has only a setter. The behavior is attached to the type through
            // AttachToType and is not stored on this shim, so it cannot be read back here.
            set
            {
                // The behavior is keyed by the BasicAuthentication type, so it covers every
                // instance and not just the one this shim wraps.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.BasicAuthentication), value);
            }
        }

        /// <summary>
        ///Enlaza los miembros de la interfaz especificada con este shim.
        ///</summary>
        /// <returns>
        ///Devuelve <see cref="ShimBasicAuthentication"/> configurado para este método.
        ///</returns>
        /// <param name="target">Instancia cuyos miembros de interfaz se enlazan.</param>
        public ShimBasicAuthentication Bind(global::AutoUpdaterDotNET.IAuthentication target)
        {
            // The cast to object makes this a plain reference test, so no operator overload on the
            // interface type can change the null check.
            if((object)target == null)
            {
                // A null target is rejected here, before the runtime tries to map any interface
                // members onto it.
                throw new global::System.ArgumentNullException("target");
            }
            // This routes the IAuthentication members of target to the delegates set on this shim,
            // so calls made through the interface hit the shim.
            Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.BasicAuthentication, ShimBasicAuthentication, global::AutoUpdaterDotNET.IAuthentication>(this, target);
            // Returning this lets a test chain Bind with further setup on the same shim.
            return this;
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.BasicAuthentication(string, string).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`3"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.BasicAuthentication, global::System.String, global::System.String> ConstructorStringString
        {
            // The constructor replacement is static because it applies to every
            // BasicAuthentication that gets built. The delegate receives the new object and both
            // strings in declaration order.
            [ShimMethodAttribute(".ctor", 20)]
            set
            {
                // A null instance argument registers the constructor shim for all instances. The
                // Type array with two strings picks out the (string, string) overload.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.BasicAuthentication), null, ".ctor", typeof(void), new global::System.Type[]{typeof(global::System.String), typeof(global::System.String)});
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.get_Password().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> PasswordGet
        {
            // The 36 flag matches the non-public registration below, whereas the public members
            // use 20.
            [ShimMethodAttribute("get_Password", 36)]
            set
            {
                // Uncurrify turns the parameterless Func into one that takes the instance. Passing
                // Instance limits the replacement to the wrapped object only.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.BasicAuthentication, global::System.String>(value), typeof(global::AutoUpdaterDotNET.BasicAuthentication), Instance, "get_Password", typeof(global::System.String), new global::System.Type[0]);
            }
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.ToString().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> ToString
        {
            // Setting this hides object.ToString on the shim class. The detour applies only to the
            // wrapped BasicAuthentication.
            [ShimMethodAttribute("ToString", 20)]
            set
            {
                // The empty Type array picks the parameterless ToString, so no overload with
                // parameters is redirected.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.BasicAuthentication, global::System.String>(value), typeof(global::AutoUpdaterDotNET.BasicAuthentication), Instance, "ToString", typeof(global::System.String), new global::System.Type[0]);
            }
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.get_Username().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> UsernameGet
        {
            // The getter is registered as non-public, matching flag 36, so the shim must use
            // SetShimNonPublicInstance or the accessor would not be found.
            [ShimMethodAttribute("get_Username", 36)]
            set
            {
                // This detour covers only the wrapped instance. Other BasicAuthentication objects
                // keep their real Username getter unless AllInstances is used.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.BasicAuthentication, global::System.String>(value), typeof(global::AutoUpdaterDotNET.BasicAuthentication), Instance, "get_Username", typeof(global::System.String), new global::System.Type[0]);
            }
        }

        /// <summary>
        ///Representa los delegados Shim que se utilizan para acceder a los métodos de instancia a través de BasicAuthentication.AllInstances.
        ///</summary>
        public static class AllInstances
        {
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.Apply(MyWebClient&).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref1Action2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.Delegates.AutoUpdaterNETDelegates.Ref1Action2<global::AutoUpdaterDotNET.BasicAuthentication, AutoUpdaterDotNET.MyWebClient> ApplyMyWebClientRef
            {
                // The replacement for Apply takes the instance first, then the MyWebClient by
                // reference, so it can swap out the caller's client.
                [ShimMethodAttribute("Apply", 20)]
                set
                {
                    // MakeByRefType is required because Apply takes MyWebClient by reference. A
                    // plain typeof would match no method.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.BasicAuthentication), null, "Apply", typeof(void), new global::System.Type[]{typeof(AutoUpdaterDotNET.MyWebClient).MakeByRefType()});
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.get_Password().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.BasicAuthentication, System.String> PasswordGet
            {
                // This delegate takes the instance explicitly, so no Uncurrify is needed; a null
                // instance registers it for every object.
                [ShimMethodAttribute("get_Password", 36)]
                set
                {
                    // Registering the getter as non-public mirrors the per-instance PasswordGet. A
                    // per-instance shim on the same object is expected to take precedence over
                    // this one.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.BasicAuthentication), null, "get_Password", typeof(global::System.String), new global::System.Type[0]);
                }
            }

            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.ToString().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.BasicAuthentication, System.String> ToString01
            {
                // The 01 suffix keeps this name apart from the inherited static object.ToString.
                [ShimMethodAttribute("ToString", 20)]
                set
                {
                    // Passing null as the instance redirects ToString on every
                    // BasicAuthentication, including objects created before this was set.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.BasicAuthentication), null, "ToString", typeof(global::System.String), new global::System.Type[0]);
                }
            }

            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a BasicAuthentication.get_Username().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.BasicAuthentication, System.String> UsernameGet
            {
                // Every instance is affected here, so a test that sets this should restore it
                // through its ShimsContext scope.
                [ShimMethodAttribute("get_Username", 36)]
                set
                {
                    // The getter is looked up as non-public with no parameters and a string return
                    // type. A mismatch in any of these would make the lookup fail.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.BasicAuthentication), null, "get_Username", typeof(global::System.String), new global::System.Type[0]);
                }
            }
        }
    }
}
