namespace AutoUpdaterDotNET.Fakes
{
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Instances;
    using Microsoft.QualityTools.Testing.Fakes.Shims;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>
    ///Correcciones de compatibilidad (shim) de CheckSum
    ///</summary>
    [ShimClassAttribute(typeof(global::AutoUpdaterDotNET.CheckSum))]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de CheckSum")]
    public class ShimCheckSum : ShimBase<global::AutoUpdaterDotNET.CheckSum>
    {
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimCheckSum"/> y la adapta al comportamiento actual del proxy.
        ///</summary>
        public ShimCheckSum() { }
        
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimCheckSum"/> y la adapta a la instancia especificada.
        ///</summary>
        /// <param name="instance">Instancia para la que se va a crear el shim.</param>
        public ShimCheckSum(global::AutoUpdaterDotNET.CheckSum instance) : 
                base(instance) { }

        /// <summary>
        ///Se debe invocar este método para indicar que se use la implementación actual del proxy.
        ///</summary>
        public static void BehaveAsCurrent()
        {
            // Once CurrentProxy is attached, any CheckSum member without a replacement delegate
            // runs its real implementation.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        ///Se debe invocar este método para indicar que se produzca una excepción "no implementado".
        ///</summary>
        public static void BehaveAsNotImplemented()
        {
            // With NotImplemented attached, any CheckSum member without a delegate throws, which
            // exposes calls the test did not plan for.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>
        ///Establece el método de comportamiento de shim para esta clase para cualquier instancia que se cree en lo sucesivo.
        ///</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
        {
            // This is a setter only. The value goes straight to the runtime and is never kept on
            // this class.
            set
            {
                // The behavior is keyed by the CheckSum type, so it applies to every instance of
                // that type.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.CheckSum), value);
            }
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.CheckSum().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.CheckSum> Constructor
        {
            // CheckSum has a parameterless constructor, so the delegate receives only the new
            // object.
            [ShimMethodAttribute(".ctor", 20)]
            set
            {
                // An empty Type array selects the parameterless constructor, and the null instance
                // means the shim applies to every construction.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CheckSum), null, ".ctor", typeof(void), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.get_HashingAlgorithm().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> HashingAlgorithmGet
        {
            // Every CheckSum member uses flag 20 and public registration, since all its accessors
            // are public.
            [ShimMethodAttribute("get_HashingAlgorithm", 20)]
            set
            {
                // Uncurrify adapts a Func that takes no arguments into one that takes the
                // instance, and Instance restricts the detour to this object.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.CheckSum, global::System.String>(value), typeof(global::AutoUpdaterDotNET.CheckSum), Instance, "get_HashingAlgorithm", typeof(global::System.String), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.set_HashingAlgorithm(System.String).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.String> HashingAlgorithmSetString
        {
            // This replaces the setter, so a value assigned to HashingAlgorithm on the wrapped
            // object goes to the delegate and not to the real property.
            [ShimMethodAttribute("set_HashingAlgorithm", 20)]
            set
            {
                // The Type array holding a string tells the setter apart from the getter, which
                // has the same name base but no parameters.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.CheckSum, global::System.String>(value), typeof(global::AutoUpdaterDotNET.CheckSum), Instance, "set_HashingAlgorithm", typeof(void), new global::System.Type[]{typeof(global::System.String)});
            }
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.get_Value().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> ValueGet
        {
            // Only the wrapped CheckSum sees this replacement Value getter.
            [ShimMethodAttribute("get_Value", 20)]
            set
            {
                // The return type given here must be string to match get_Value, or the runtime
                // will not find the method.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.CheckSum, global::System.String>(value), typeof(global::AutoUpdaterDotNET.CheckSum), Instance, "get_Value", typeof(global::System.String), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.set_Value(System.String).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.String> ValueSetString
        {
            // Once this is set, assigning Value on the wrapped object calls the delegate, so the
            // real stored value is left as it was unless the delegate sets it.
            [ShimMethodAttribute("set_Value", 20)]
            set
            {
                // The one string parameter selects set_Value, and the void return type marks it as
                // the setter.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.CheckSum, global::System.String>(value), typeof(global::AutoUpdaterDotNET.CheckSum), Instance, "set_Value", typeof(void), new global::System.Type[]{typeof(global::System.String)});
            }
        }

        /// <summary>
        ///Representa los delegados Shim que se utilizan para acceder a los métodos de instancia a través de CheckSum.AllInstances.
        ///</summary>
        public static class AllInstances
        {
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.get_HashingAlgorithm().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.CheckSum, System.String> HashingAlgorithmGet
            {
                // A null instance applies this getter replacement to every CheckSum.
                [ShimMethodAttribute("get_HashingAlgorithm", 20)]
                set
                {
                    // Because the delegate already takes the instance, it is registered without
                    // Uncurrify.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CheckSum), null, "get_HashingAlgorithm", typeof(global::System.String), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.set_HashingAlgorithm(System.String).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.CheckSum, System.String> HashingAlgorithmSetString
            {
                // The delegate's parameters are the target instance first and then the assigned
                // string.
                [ShimMethodAttribute("set_HashingAlgorithm", 20)]
                set
                {
                    // This redirects set_HashingAlgorithm for all CheckSum objects as long as the
                    // shim context is active.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CheckSum), null, "set_HashingAlgorithm", typeof(void), new global::System.Type[]{typeof(global::System.String)});
                }
            }

            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.get_Value().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.CheckSum, System.String> ValueGet
            {
                // Every CheckSum's Value getter returns what this delegate returns.
                [ShimMethodAttribute("get_Value", 20)]
                set
                {
                    // The runtime resolves get_Value by its name, its string return type and an
                    // empty parameter list.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CheckSum), null, "get_Value", typeof(global::System.String), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a CheckSum.set_Value(System.String).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.CheckSum, System.String> ValueSetString
            {
                // This takes the instance and then the new value, in the same order as the real
                // setter call.
                [ShimMethodAttribute("set_Value", 20)]
                set
                {
                    // Passing null as the instance registers set_Value for every object and not
                    // for one.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.CheckSum), null, "set_Value", typeof(void), new global::System.Type[]{typeof(global::System.String)});
                }
            }
        }
    }
}
