/*
 * Redirects members of UpdateInfoEventArgs to delegates a test supplies, through the Microsoft
 * Fakes shim runtime. Each write-only property passes ShimRuntime the target type, a member name,
 * a return type and a parameter type array, and together these select the single method to detour.
 * Properties on the shim object bind their detour to the wrapped instance. The nested AllInstances
 * class, the static Constructor and GetURLUriString instead pass no instance and cover the type as
 * a whole. Behavior, BehaveAsCurrent and BehaveAsNotImplemented decide what happens to members
 * that get no delegate, and all of these detours act only while a ShimsContext is open.
 */
using System;
using System.Diagnostics;

namespace AutoUpdaterDotNET.Fakes
{
   using Microsoft.QualityTools.Testing.Fakes;
   using Microsoft.QualityTools.Testing.Fakes.Shims;
   
    
   /// <summary>
   /// Binds this shim type to UpdateInfoEventArgs, and the ShimBase&lt;UpdateInfoEventArgs&gt; base
   /// holds the object that the per-object properties read as base.Instance.
   /// </summary>
   [ShimClass(typeof(UpdateInfoEventArgs))]
   [DebuggerNonUserCode]
   [DebuggerDisplay("Correcciones de compatibilidad (shim) de UpdateInfoEventArgs")]
   public class ShimUpdateInfoEventArgs : ShimBase<UpdateInfoEventArgs>
   {
       public ShimUpdateInfoEventArgs()
       {
       }
       
       /// <summary>
       /// Wraps an existing object, so each instance property below passes it as base.Instance and
       /// its detour affects calls on that object rather than on every UpdateInfoEventArgs.
       /// </summary>
       public ShimUpdateInfoEventArgs(UpdateInfoEventArgs instance)
           : base(instance)
       {
       }
       
       /// <summary>
       /// Goes through the Behavior setter, so the CurrentProxy behavior is attached to the whole
       /// UpdateInfoEventArgs type and reaches every member left without a delegate, not just one
       /// object.
       /// </summary>
       public static void BehaveAsCurrent()
       {
           Behavior = ShimBehaviors.CurrentProxy;
       }
       
       /// <summary>
       /// Uses the same route as BehaveAsCurrent but attaches NotImplemented, so a call to a member
       /// with no delegate raises the library's not-implemented exception instead of running the
       /// real code.
       /// </summary>
       public static void BehaveAsNotImplemented()
       {
           Behavior = ShimBehaviors.NotImplemented;
       }
       
       /// <summary>
       /// The property is write-only because the behavior is stored by ShimBehaviors against
       /// typeof(UpdateInfoEventArgs), not on this shim object, so it is shared by all shims of the
       /// type and cannot be read back here.
       /// </summary>
       public static IShimBehavior Behavior
       {
            set
            {
                ShimBehaviors.AttachToType(typeof(UpdateInfoEventArgs), value);
            }
       }
       
       
       /// <summary>
       /// Detours the ChangelogURL getter of the wrapped object. The delegate takes no arguments,
       /// so Uncurrify adapts it to the instance-first shape used by AllInstances and ignores the
       /// instance it is given; for example, () =&gt; "x" makes this object's ChangelogURL read as
       /// "x".
       /// </summary>
       public FakesDelegates.Func<string> ChangelogURLGet
       {
           [ShimMethod("get_ChangelogURL", 20)]
           set
           {
               // The method is found by the name "get_ChangelogURL", the String return type and an
               // empty parameter array, and the three must match the real accessor's signature to
               // select it.
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_ChangelogURL", 
                   typeof(System.String),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// This is the setter counterpart: the delegate receives the value being assigned, and
       /// typeof(void) with one String parameter selects set_ChangelogURL rather than the getter.
       /// </summary>
       public FakesDelegates.Action<string> ChangelogURLSetString
       {
           [ShimMethod("set_ChangelogURL", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_ChangelogURL", 
                   typeof(void),
                   new Type[] {typeof(System.String)}
                );
           }
       }
       
       
       /// <summary>
       /// Follows the same pattern for CheckSum, with CheckSum as the return type, so the delegate
       /// supplies the CheckSum object that the wrapped instance reports in place of the real
       /// getter's result.
       /// </summary>
       public FakesDelegates.Func<CheckSum> CheckSumGet
       {
           [ShimMethod("get_CheckSum", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, CheckSum>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_CheckSum", 
                   typeof(CheckSum),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// Replaces assignments to CheckSum on the wrapped object, so the real setter body does not
       /// run and nothing is stored unless the delegate stores it itself.
       /// </summary>
       public FakesDelegates.Action<CheckSum> CheckSumSetCheckSum
       {
           [ShimMethod("set_CheckSum", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, CheckSum>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_CheckSum", 
                   typeof(void),
                   new Type[] {typeof(CheckSum)}
                );
           }
       }
       
       
       /// <summary>
       /// The property is static, so it detours the parameterless constructor for every new
       /// UpdateInfoEventArgs rather than for one object. The Action already takes the object under
       /// construction as its argument, so it is passed on without Uncurrify and the instance slot
       /// is null.
       /// </summary>
       public static FakesDelegates.Action<UpdateInfoEventArgs> Constructor
       {
           [ShimMethod(".ctor", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value, 
                   typeof(UpdateInfoEventArgs), 
                   null, /* "this" if non-static; null if static */ 
                   ".ctor", 
                   typeof(void),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// Detours the CurrentVersion getter of the wrapped object, which is typed string, unlike
       /// InstalledVersion further down, which is System.Version. The two are shimmed separately
       /// and take different delegate types.
       /// </summary>
       public FakesDelegates.Func<string> CurrentVersionGet
       {
           [ShimMethod("get_CurrentVersion", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_CurrentVersion", 
                   typeof(System.String),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// The delegate receives the string assigned to CurrentVersion on the wrapped object and
       /// runs instead of the real setter.
       /// </summary>
       public FakesDelegates.Action<string> CurrentVersionSetString
       {
           [ShimMethod("set_CurrentVersion", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_CurrentVersion", 
                   typeof(void),
                   new Type[] {typeof(System.String)}
                );
           }
       }
       
       
       /// <summary>
       /// Detours DownloadURL reads on the wrapped object; for example, () =&gt; "" makes it report
       /// an empty download address no matter what the real getter would return.
       /// </summary>
       public FakesDelegates.Func<string> DownloadURLGet
       {
           [ShimMethod("get_DownloadURL", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_DownloadURL", 
                   typeof(System.String),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// The single String parameter type is what separates set_DownloadURL from get_DownloadURL
       /// in the lookup, and the name alone is not enough.
       /// </summary>
       public FakesDelegates.Action<string> DownloadURLSetString
       {
           [ShimMethod("set_DownloadURL", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_DownloadURL", 
                   typeof(void),
                   new Type[] {typeof(System.String)}
                );
           }
       }
       
       
       /// <summary>
       /// Lets a test make the wrapped object report an exception through Error without any real
       /// failure having occurred, and a delegate returning null makes Error read as null.
       /// </summary>
       public FakesDelegates.Func<System.Exception> ErrorGet
       {
           [ShimMethod("get_Error", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, System.Exception>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_Error", 
                   typeof(System.Exception),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// The delegate receives the exception assigned to Error, and the parameter type
       /// System.Exception must match the setter's declared type exactly.
       /// </summary>
       public FakesDelegates.Action<System.Exception> ErrorSetException
       {
           [ShimMethod("set_Error", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, System.Exception>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_Error", 
                   typeof(void),
                   new Type[] {typeof(System.Exception)}
                );
           }
       }
       
       
       /// <summary>
       /// Detours the non-public static GetURL(Uri, string), which returns a string. With no
       /// instance to bind, SetShimNonPublicStatic takes no instance argument and the delegate is
       /// passed as is, so its parameter order must stay Uri then string to match the Type array
       /// below.
       /// </summary>
       public static FakesDelegates.Func<Uri, string, string> GetURLUriString
       {
           [ShimMethod("GetURL", 40)]
           set
           {
               ShimRuntime.SetShimNonPublicStatic
               (
                   value, 
                   typeof(UpdateInfoEventArgs), 
                   "GetURL", 
                   typeof(string),
                   new Type[]
                   {
                       typeof(System.Uri), typeof(string)
                   }
                );
           }
       }
       
       
       /// <summary>
       /// The return type is System.Version, so the delegate hands back a Version object; for
       /// example, () =&gt; new Version(1, 2) makes InstalledVersion read as 1.2 on this object.
       /// </summary>
       public FakesDelegates.Func<System.Version> InstalledVersionGet
       {
           [ShimMethod("get_InstalledVersion", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, System.Version>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_InstalledVersion", 
                   typeof(System.Version),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// Catches Version assignments on the wrapped object, and the delegate receives the Version
       /// being assigned.
       /// </summary>
       public FakesDelegates.Action<System.Version> InstalledVersionSetVersion
       {
           [ShimMethod("set_InstalledVersion", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, System.Version>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_InstalledVersion", 
                   typeof(void),
                   new Type[] {typeof(System.Version)}
                );
           }
       }
       
       
       /// <summary>
       /// Detours InstallerArgs reads on the wrapped object, and like the other string getters, its
       /// delegate is adapted through Uncurrify&lt;UpdateInfoEventArgs, string&gt;.
       /// </summary>
       public FakesDelegates.Func<string> InstallerArgsGet
       {
           [ShimMethod("get_InstallerArgs", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_InstallerArgs", 
                   typeof(System.String),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// Runs the delegate instead of the real InstallerArgs setter, passing it the assigned
       /// string.
       /// </summary>
       public FakesDelegates.Action<string> InstallerArgsSetString
       {
           [ShimMethod("set_InstallerArgs", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, string>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_InstallerArgs", 
                   typeof(void),
                   new Type[] {typeof(System.String)}
                );
           }
       }
       
       
       /// <summary>
       /// Detours the bool IsUpdateAvailable getter; for example, () =&gt; true makes the wrapped
       /// object report an update as available regardless of what the real getter would compute.
       /// </summary>
       public FakesDelegates.Func<bool> IsUpdateAvailableGet
       {
           [ShimMethod("get_IsUpdateAvailable", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, bool>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_IsUpdateAvailable", 
                   typeof(System.Boolean),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// The parameter type is System.Boolean, which is the runtime type behind bool, and it must
       /// match the setter's signature for the lookup.
       /// </summary>
       public FakesDelegates.Action<bool> IsUpdateAvailableSetBoolean
       {
           [ShimMethod("set_IsUpdateAvailable", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, bool>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_IsUpdateAvailable", 
                   typeof(void),
                   new Type[] {typeof(System.Boolean)}
                );
           }
       }
       
       
       /// <summary>
       /// The return type is AutoUpdaterDotNET.Mandatory, so the delegate must produce a value of
       /// that type in place of the real getter's result.
       /// </summary>
       public FakesDelegates.Func<Mandatory> MandatoryGet
       {
           [ShimMethod("get_Mandatory", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, Mandatory>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "get_Mandatory", 
                   typeof(AutoUpdaterDotNET.Mandatory),
                   new Type[] {}
                );
           }
       }
       
       
       /// <summary>
       /// The delegate receives the Mandatory value being assigned to the wrapped object.
       /// </summary>
       public FakesDelegates.Action<Mandatory> MandatorySetMandatory
       {
           [ShimMethod("set_Mandatory", 20)]
           set
           {
               ShimRuntime.SetShimPublicInstance
               (
                   value.Uncurrify<UpdateInfoEventArgs, Mandatory>(), 
                   typeof(UpdateInfoEventArgs), 
                   base.Instance, /* "this" if non-static; null if static */ 
                   "set_Mandatory", 
                   typeof(void),
                   new Type[] {typeof(AutoUpdaterDotNET.Mandatory)}
                );
           }
       }
       
       
       /// <summary>
       /// Holds type-wide versions of the accessor detours. Each passes null as the instance, so
       /// its delegate runs for every UpdateInfoEventArgs. Each delegate also receives the object
       /// being called as its first argument, so no Uncurrify step is needed.
       /// </summary>
       public static class AllInstances
       {
           /// <summary>
           /// For example, e =&gt; "x" makes ChangelogURL read as "x" on every UpdateInfoEventArgs,
           /// and the argument e lets the delegate tell one object from another.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, string> ChangelogURLGet
           {
               [ShimMethod("get_ChangelogURL", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_ChangelogURL", 
                       typeof(System.String),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// The delegate gets both the target object and the assigned string, in that order,
           /// matching the Action&lt;UpdateInfoEventArgs, string&gt; type.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, string> ChangelogURLSetString
           {
               [ShimMethod("set_ChangelogURL", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_ChangelogURL", 
                       typeof(void),
                       new Type[] {typeof(System.String)}
                    );
               }
           }
           
           
           /// <summary>
           /// Covers CheckSum reads on every object, and the return type passed is the fully
           /// qualified AutoUpdaterDotNET.CheckSum.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, AutoUpdaterDotNET.CheckSum> CheckSumGet
           {
               [ShimMethod("get_CheckSum", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_CheckSum", 
                       typeof(AutoUpdaterDotNET.CheckSum),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Replaces CheckSum assignments on every object, passing the object first and then the
           /// assigned CheckSum.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, AutoUpdaterDotNET.CheckSum> CheckSumSetCheckSum
           {
               [ShimMethod("set_CheckSum", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_CheckSum", 
                       typeof(void),
                       new Type[] {typeof(AutoUpdaterDotNET.CheckSum)}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours CurrentVersion reads for all objects of the type, and the delegate returns
           /// the string each one should report.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, string> CurrentVersionGet
           {
               [ShimMethod("get_CurrentVersion", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_CurrentVersion", 
                       typeof(System.String),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours CurrentVersion assignments for all objects of the type.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, string> CurrentVersionSetString
           {
               [ShimMethod("set_CurrentVersion", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_CurrentVersion", 
                       typeof(void),
                       new Type[] {typeof(System.String)}
                    );
               }
           }
           
           
           /// <summary>
           /// Makes every object's DownloadURL come from the delegate, and the first argument
           /// identifies which object is being read.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, string> DownloadURLGet
           {
               [ShimMethod("get_DownloadURL", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_DownloadURL", 
                       typeof(System.String),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours DownloadURL assignments for all objects of the type.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, string> DownloadURLSetString
           {
               [ShimMethod("set_DownloadURL", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_DownloadURL", 
                       typeof(void),
                       new Type[] {typeof(System.String)}
                    );
               }
           }
           
           
           /// <summary>
           /// Makes Error on every object return what the delegate yields for that object.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, System.Exception> ErrorGet
           {
               [ShimMethod("get_Error", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_Error", 
                       typeof(System.Exception),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours Error assignments for every object, so the assigned exception goes to the
           /// delegate instead of the real setter.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, System.Exception> ErrorSetException
           {
               [ShimMethod("set_Error", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_Error", 
                       typeof(void),
                       new Type[] {typeof(System.Exception)}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours InstalledVersion reads for all objects, and the delegate returns a
           /// System.Version.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, System.Version> InstalledVersionGet
           {
               [ShimMethod("get_InstalledVersion", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_InstalledVersion", 
                       typeof(System.Version),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours InstalledVersion assignments for all objects, and the delegate receives the
           /// object and the Version.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, System.Version> InstalledVersionSetVersion
           {
               [ShimMethod("set_InstalledVersion", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_InstalledVersion", 
                       typeof(void),
                       new Type[] {typeof(System.Version)}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours InstallerArgs reads for all objects of the type.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, string> InstallerArgsGet
           {
               [ShimMethod("get_InstallerArgs", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_InstallerArgs", 
                       typeof(System.String),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours InstallerArgs assignments for all objects of the type.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, string> InstallerArgsSetString
           {
               [ShimMethod("set_InstallerArgs", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_InstallerArgs", 
                       typeof(void),
                       new Type[] {typeof(System.String)}
                    );
               }
           }
           
           
           /// <summary>
           /// For example, e =&gt; false makes every object report that no update is available.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, bool> IsUpdateAvailableGet
           {
               [ShimMethod("get_IsUpdateAvailable", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_IsUpdateAvailable", 
                       typeof(System.Boolean),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours IsUpdateAvailable assignments for all objects, and the delegate receives the
           /// object and the bool.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, bool> IsUpdateAvailableSetBoolean
           {
               [ShimMethod("set_IsUpdateAvailable", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_IsUpdateAvailable", 
                       typeof(void),
                       new Type[] {typeof(System.Boolean)}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours Mandatory reads for all objects, and the delegate returns an
           /// AutoUpdaterDotNET.Mandatory.
           /// </summary>
           public static FakesDelegates.Func<UpdateInfoEventArgs, AutoUpdaterDotNET.Mandatory> MandatoryGet
           {
               [ShimMethod("get_Mandatory", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "get_Mandatory", 
                       typeof(AutoUpdaterDotNET.Mandatory),
                       new Type[] {}
                    );
               }
           }
           
           
           /// <summary>
           /// Detours Mandatory assignments for all objects of the type.
           /// </summary>
           public static FakesDelegates.Action<UpdateInfoEventArgs, AutoUpdaterDotNET.Mandatory> MandatorySetMandatory
           {
               [ShimMethod("set_Mandatory", 20)]
               set
               {
                   ShimRuntime.SetShimPublicInstance
                   (
                       value, 
                       typeof(UpdateInfoEventArgs), 
                       null, 
                       "set_Mandatory", 
                       typeof(void),
                       new Type[] {typeof(AutoUpdaterDotNET.Mandatory)}
                    );
               }
           }
       }
   }
}
