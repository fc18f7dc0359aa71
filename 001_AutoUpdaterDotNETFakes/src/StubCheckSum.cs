/*
 * Provides a subclass of CheckSum, built through CheckSum's parameterless constructor, that
 * carries the per-object settings the Fakes stub runtime reads: whether to call base members,
 * which behavior to use and which observer to notify. No CheckSum member is overridden here, so
 * these values are only stored and returned by the properties below.
 */
namespace AutoUpdaterDotNET.Fakes
{
   using AutoUpdaterDotNET;
   using Microsoft.QualityTools.Testing.Fakes;
   using Microsoft.QualityTools.Testing.Fakes.Stubs;
   
   
   /// <summary>Stub type of AutoUpdaterDotNET.CheckSum</summary>
   [StubClass(typeof(global::AutoUpdaterDotNET.CheckSum))]
   [System.Diagnostics.DebuggerDisplay("Stub of CheckSum")]
   [System.Diagnostics.DebuggerNonUserCode]
   public class StubCheckSum : global::AutoUpdaterDotNET.CheckSum, IStub<global::AutoUpdaterDotNET.CheckSum>, IStub, IStubObservable, IPartialStub
   {
       
       #pragma warning disable 1591
       private bool ___callBase;
       #pragma warning restore 1591
       
       #pragma warning disable 1591
       private IStubBehavior ___instanceBehavior;
       #pragma warning restore 1591
       
       #pragma warning disable 1591
       private IStubObserver ___instanceObserver;
       #pragma warning restore 1591
       
       
       #pragma warning disable 1591
       public StubCheckSum ()
           : 
           base()
       {
       // Runs after CheckSum's constructor, and since its body is empty, a new stub starts with
       // CallBase false and null behavior and observer fields.
       this.InitializeStub();
       }
       
       #pragma warning restore 1591
       
       /// <summary> Gets or sets a value that indicates if the base class method is called</summary>
       public bool CallBase
       {
           get
           {
               return this.___callBase;
           }
           set
           {
               this.___callBase = value;
           }
       }
       
       #pragma warning disable 1591
       private void InitializeStub()
       {
       }
       
       #pragma warning restore 1591
       
       /// <summary>Gets or sets the instance behavior.</summary>
       public IStubBehavior InstanceBehavior
       {
           get
           {
               // When no behavior has been set on this object, the library's current default is
               // returned rather than null.
               return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubBehaviors.GetValueOrCurrent(this.___instanceBehavior);
           }
           set
           {
               this.___instanceBehavior = value;
           }
       }
       
       /// <summary>Gets or sets the instance observer.</summary>
       public IStubObserver InstanceObserver
       {
           get
           {
               // When no observer has been set on this object, the library's current observer is
               // returned.
               return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(this.___instanceObserver);
           }
           set
           {
               this.___instanceObserver = value;
           }
       }
   }
}
