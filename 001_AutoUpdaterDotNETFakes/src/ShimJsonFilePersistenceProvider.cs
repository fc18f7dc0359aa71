namespace AutoUpdaterDotNET.Fakes
{
    using Microsoft.QualityTools.Testing.Fakes;
    using Microsoft.QualityTools.Testing.Fakes.Instances;
    using Microsoft.QualityTools.Testing.Fakes.Shims;
    using Microsoft.QualityTools.Testing.Fakes.Stubs;
    using System;
    
    
    /// <summary>
    ///Correcciones de compatibilidad (shim) de JsonFilePersistenceProvider
    ///</summary>
    [ShimClassAttribute(typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider))]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Diagnostics.DebuggerDisplayAttribute("Correcciones de compatibilidad (shim) de JsonFilePersistenceProvider")]
    public class ShimJsonFilePersistenceProvider : ShimBase<global::AutoUpdaterDotNET.JsonFilePersistenceProvider>
    {
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimJsonFilePersistenceProvider"/> y la adapta al comportamiento actual del proxy.
        ///</summary>
        public ShimJsonFilePersistenceProvider() { }
        
        /// <summary>
        ///Inicializa una nueva instancia de la clase <see cref="ShimJsonFilePersistenceProvider"/> y la adapta a la instancia especificada.
        ///</summary>
        /// <param name="instance">Instancia para la que se va a crear el shim.</param>
        public ShimJsonFilePersistenceProvider(global::AutoUpdaterDotNET.JsonFilePersistenceProvider instance) : 
                base(instance) { }

        /// <summary>
        ///Se debe invocar este método para indicar que se use la implementación actual del proxy.
        ///</summary>
        public static void BehaveAsCurrent()
        {
            // Once CurrentProxy is attached, any JsonFilePersistenceProvider member without a
            // delegate runs its real code, including real file access.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.CurrentProxy;
        }
        
        /// <summary>
        ///Se debe invocar este método para indicar que se produzca una excepción "no implementado".
        ///</summary>
        public static void BehaveAsNotImplemented()
        {
            // With NotImplemented attached, any member without a delegate throws. This helps make
            // sure no real file I/O slips through unnoticed.
            Behavior = Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.NotImplemented;
        }
        
        /// <summary>
        ///Establece el método de comportamiento de shim para esta clase para cualquier instancia que se cree en lo sucesivo.
        ///</summary>
        public static Microsoft.QualityTools.Testing.Fakes.Shims.IShimBehavior Behavior
        {
            // This is a setter only; the behavior is handed to the runtime for the type.
            set
            {
                // The behavior applies to every JsonFilePersistenceProvider instance and not only
                // the wrapped one.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimBehaviors.AttachToType(typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), value);
            }
        }

        /// <summary>
        ///Enlaza los miembros de la interfaz especificada con este shim.
        ///</summary>
        /// <returns>
        ///Devuelve <see cref="ShimJsonFilePersistenceProvider"/> configurado para este método.
        ///</returns>
        /// <param name="target">Instancia cuyos miembros de interfaz se enlazan.</param>
        public ShimJsonFilePersistenceProvider Bind(global::AutoUpdaterDotNET.IPersistenceProvider target)
        {
            // The cast to object makes this a reference null check.
            if((object)target == null)
            {
                // A null target is rejected before any binding is attempted.
                throw new global::System.ArgumentNullException("target");
            }
            // IPersistenceProvider calls on target are mapped to the delegates set on this shim.
            // This is how code that only holds the interface can be redirected.
            Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.Bind<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, ShimJsonFilePersistenceProvider, global::AutoUpdaterDotNET.IPersistenceProvider>(this, target);
            // Returning this allows chained setup.
            return this;
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.JsonFilePersistenceProvider(string).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.String> ConstructorString
        {
            // The delegate receives the new provider and its string argument. The real constructor
            // body does not run, so none of its setup happens unless the delegate does it.
            [ShimMethodAttribute(".ctor", 20)]
            set
            {
                // The Type array selects the constructor that takes one string. A null instance
                // applies the shim to every construction.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, ".ctor", typeof(void), new global::System.Type[]{typeof(global::System.String)});
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.get_FileName().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<System.String> FileNameGet
        {
            // Only the wrapped provider sees this replacement FileName getter.
            [ShimMethodAttribute("get_FileName", 20)]
            set
            {
                // Uncurrify adds the instance parameter to the parameterless Func so the runtime
                // can call it as an instance method.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.String>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "get_FileName", typeof(global::System.String), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.set_FileName(System.String).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.String> FileNameSetString
        {
            // Once this is set, assigning FileName on the wrapped object calls the delegate and
            // does not store the value.
            [ShimMethodAttribute("set_FileName", 20)]
            set
            {
                // The string parameter and the void return type identify set_FileName and not the
                // getter.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.String>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "set_FileName", typeof(void), new global::System.Type[]{typeof(global::System.String)});
            }
        }

        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.GetRemindLater().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Nullable<global::System.DateTime>> GetRemindLater
        {
            // The delegate can return null for the nullable DateTime, which lets a test simulate
            // having no remind-later value stored.
            [ShimMethodAttribute("GetRemindLater", 20)]
            set
            {
                // The return type given is Nullable of DateTime. A plain DateTime would not match
                // the method.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Nullable<global::System.DateTime>>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "GetRemindLater", typeof(global::System.Nullable<global::System.DateTime>), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.GetSkippedVersion().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::System.Version> GetSkippedVersion
        {
            // The delegate may return any Version, or null, to drive the code that checks for a
            // skipped version.
            [ShimMethodAttribute("GetSkippedVersion", 20)]
            set
            {
                // This affects the wrapped instance only, through Instance.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Version>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "GetSkippedVersion", typeof(global::System.Version), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.get_PersistedValues().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.PersistedValues> PersistedValuesGet
        {
            // Replacing this getter lets a test supply PersistedValues directly, without the
            // object reading from a file.
            [ShimMethodAttribute("get_PersistedValues", 20)]
            set
            {
                // The return type must be PersistedValues exactly for the lookup to succeed.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::AutoUpdaterDotNET.PersistedValues>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "get_PersistedValues", typeof(global::AutoUpdaterDotNET.PersistedValues), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.set_PersistedValues(AutoUpdaterDotNET.PersistedValues).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.PersistedValues> PersistedValuesSetPersistedValues
        {
            // With this set, assignments to PersistedValues on the wrapped object go to the
            // delegate.
            [ShimMethodAttribute("set_PersistedValues", 20)]
            set
            {
                // The one PersistedValues parameter selects the setter overload.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::AutoUpdaterDotNET.PersistedValues>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "set_PersistedValues", typeof(void), new global::System.Type[]{typeof(global::AutoUpdaterDotNET.PersistedValues)});
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.ReadFile().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action ReadFile
        {
            // A parameterless Action replaces ReadFile, so a test can stop the wrapped object from
            // touching the file system.
            [ShimMethodAttribute("ReadFile", 20)]
            set
            {
                // The non-generic Uncurrify turns the Action that takes no arguments into one that
                // takes the instance.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "ReadFile", typeof(void), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.Save().
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action Save
        {
            // Save is non-public, so it carries flag 36 and registers through
            // SetShimNonPublicInstance.
            [ShimMethodAttribute("Save", 36)]
            set
            {
                // Shimming Save on the wrapped instance keeps writes to disk from happening for
                // that object only.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "Save", typeof(void), new global::System.Type[0]);
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.SetRemindLater(DateTime?).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Nullable<global::System.DateTime>> SetRemindLaterNullableOfDateTime
        {
            // A null argument is a valid input here, since the parameter is a nullable DateTime.
            [ShimMethodAttribute("SetRemindLater", 20)]
            set
            {
                // The parameter type must be Nullable of DateTime to match SetRemindLater.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Nullable<global::System.DateTime>>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "SetRemindLater", typeof(void), new global::System.Type[]{typeof(global::System.Nullable<global::System.DateTime>)});
            }
        }
        
        /// <summary>
        ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.SetSkippedVersion(Version).
        ///</summary>
        /// <remarks>
        ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
        ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
        ///</remarks>
        public Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::System.Version> SetSkippedVersionVersion
        {
            // The delegate receives the Version passed by the caller, which may be null.
            [ShimMethodAttribute("SetSkippedVersion", 20)]
            set
            {
                // The Version parameter selects this overload of SetSkippedVersion.
                Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(Microsoft.QualityTools.Testing.Fakes.FakesExtensions.Uncurrify<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Version>(value), typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), Instance, "SetSkippedVersion", typeof(void), new global::System.Type[]{typeof(global::System.Version)});
            }
        }

        /// <summary>
        ///Representa los delegados Shim que se utilizan para acceder a los métodos de instancia a través de JsonFilePersistenceProvider.AllInstances.
        ///</summary>
        public static class AllInstances
        {
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.get_FileName().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, System.String> FileNameGet
            {
                // A null instance makes the FileName getter replacement apply to every provider.
                [ShimMethodAttribute("get_FileName", 20)]
                set
                {
                    // The delegate already takes the instance, so it is registered as it stands.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "get_FileName", typeof(global::System.String), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.set_FileName(System.String).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, System.String> FileNameSetString
            {
                // The delegate receives the provider and then the assigned file name.
                [ShimMethodAttribute("set_FileName", 20)]
                set
                {
                    // This redirects set_FileName for all instances while the shim context is
                    // active.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "set_FileName", typeof(void), new global::System.Type[]{typeof(global::System.String)});
                }
            }

            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.GetRemindLater().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Nullable<global::System.DateTime>> GetRemindLater
            {
                // Every provider returns this delegate's nullable DateTime.
                [ShimMethodAttribute("GetRemindLater", 20)]
                set
                {
                    // The lookup matches on the name GetRemindLater, a nullable DateTime return
                    // type and no parameters.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "GetRemindLater", typeof(global::System.Nullable<global::System.DateTime>), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.GetSkippedVersion().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Version> GetSkippedVersion
            {
                // Every provider returns this delegate's Version.
                [ShimMethodAttribute("GetSkippedVersion", 20)]
                set
                {
                    // A null instance means the replacement applies to all objects and not to one.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "GetSkippedVersion", typeof(global::System.Version), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.get_PersistedValues().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Func<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::AutoUpdaterDotNET.PersistedValues> PersistedValuesGet
            {
                // All providers get their PersistedValues from this delegate and not from their
                // own state.
                [ShimMethodAttribute("get_PersistedValues", 20)]
                set
                {
                    // The return type given must be PersistedValues.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "get_PersistedValues", typeof(global::AutoUpdaterDotNET.PersistedValues), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.set_PersistedValues(AutoUpdaterDotNET.PersistedValues).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::AutoUpdaterDotNET.PersistedValues> PersistedValuesSetPersistedValues
            {
                // The delegate receives the provider and then the assigned PersistedValues.
                [ShimMethodAttribute("set_PersistedValues", 20)]
                set
                {
                    // This applies to every instance and selects the setter that takes
                    // PersistedValues.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "set_PersistedValues", typeof(void), new global::System.Type[]{typeof(global::AutoUpdaterDotNET.PersistedValues)});
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.ReadFile().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider> ReadFile
            {
                // Replacing ReadFile for all instances keeps every provider in the test from
                // reading files.
                [ShimMethodAttribute("ReadFile", 20)]
                set
                {
                    // An empty parameter list and a void return identify ReadFile.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "ReadFile", typeof(void), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a AutoUpdaterDotNET.JsonFilePersistenceProvider.Save().
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`1"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider> Save
            {
                // Save is non-public, so flag 36 is used here as it is in the per-instance
                // version.
                [ShimMethodAttribute("Save", 36)]
                set
                {
                    // This registration must be non-public to match how Save is declared. A null
                    // instance makes it cover every provider.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimNonPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "Save", typeof(void), new global::System.Type[0]);
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.SetRemindLater(DateTime?).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Nullable<global::System.DateTime>> SetRemindLaterNullableOfDateTime
            {
                // The delegate receives the provider and the nullable DateTime, in that order.
                [ShimMethodAttribute("SetRemindLater", 20)]
                set
                {
                    // The parameter type must be Nullable of DateTime for SetRemindLater to
                    // resolve.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "SetRemindLater", typeof(void), new global::System.Type[]{typeof(global::System.Nullable<global::System.DateTime>)});
                }
            }
            
            /// <summary>
            ///Obtiene y establece el delegado que será invocado cuando se llame a JsonFilePersistenceProvider.SetSkippedVersion(Version).
            ///</summary>
            /// <remarks>
            ///<para>Puede usar <see cref="Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action`2"/> para establecer esta propiedad.</para>
            ///<para>Además, si usa Moles, puede asignar delegados anónimos directamente a esta propiedad.</para>
            ///</remarks>
            public static Microsoft.QualityTools.Testing.Fakes.FakesDelegates.Action<global::AutoUpdaterDotNET.JsonFilePersistenceProvider, global::System.Version> SetSkippedVersionVersion
            {
                // The delegate receives the provider and then the Version, which may be null.
                [ShimMethodAttribute("SetSkippedVersion", 20)]
                set
                {
                    // A null instance applies this to all providers, and the Version parameter
                    // selects the method.
                    Microsoft.QualityTools.Testing.Fakes.Shims.ShimRuntime.SetShimPublicInstance(value, typeof(global::AutoUpdaterDotNET.JsonFilePersistenceProvider), null, "SetSkippedVersion", typeof(void), new global::System.Type[]{typeof(global::System.Version)});
                }
            }
        }
    }
}
