/*
 * Provides a subclass of BasicAuthentication for tests that can replace ToString with a delegate,
 * report calls to an observer, or fall back to the base method or a stub behavior. The constructor
 * passes username and password to BasicAuthentication unchanged. CallBase, InstanceBehavior and
 * InstanceObserver are per-object settings that ToString reads on each call.
 */
using System;
using System.Diagnostics;

namespace AutoUpdaterDotNET.Fakes
{
   using AutoUpdaterDotNET;
   using Microsoft.QualityTools.Testing.Fakes;
   using Microsoft.QualityTools.Testing.Fakes.Stubs;
   
   
   /// <summary>Stub type of AutoUpdaterDotNET.BasicAuthentication</summary>
   [StubClass(typeof(global::AutoUpdaterDotNET.BasicAuthentication))]
   [DebuggerDisplay("Stub of BasicAuthentication")]
   [DebuggerNonUserCode]
   public class StubBasicAuthentication : global::AutoUpdaterDotNET.BasicAuthentication, IStub<global::AutoUpdaterDotNET.BasicAuthentication>, IStub, IStubObservable, IPartialStub
   {
       
       #pragma warning disable 1591
       /// <summary>
       /// When this field is non-null, ToString returns the delegate's result and skips both the
       /// base method and the instance behavior.
       /// </summary>
       public FakesDelegates.Func<string> ToString01;
       #pragma warning restore 1591
       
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
       public StubBasicAuthentication (
    string username, 
    string password)
           : 
           base(username, password)
       {
       // Runs after BasicAuthentication's constructor and has an empty body, so a new stub starts
       // with CallBase false and no behavior or observer set.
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
               // A null field means none was set on this object, and in that case the library's
               // current default behavior is returned instead.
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
               // Falls back the same way to the library's current observer when this object has
               // none of its own.
               return global::Microsoft.QualityTools.Testing.Fakes.Stubs.StubObservers.GetValueOrCurrent(this.___instanceObserver);
           }
           set
           {
               this.___instanceObserver = value;
           }
       }

#region Methods

       /// <summary>Sets the stub of Object.ToString()</summary>
       public override string ToString()
       {
           // The resolution order is: the observer is told first, then ToString01 is used, then
           // the base method if CallBase is true, and otherwise InstanceBehavior supplies the
           // result. For example, with ToString01 null and CallBase false, the behavior decides
           // the string.
           IStubObserver observer = ((IStubObservable)this).InstanceObserver;
           if (observer != null)
           {
               // The callback given to Enter points back at this override, so the observer can
               // record which member was entered.
               FakesDelegates.Func<string> callback = this.ToString;
               observer.Enter(typeof(global::AutoUpdaterDotNET.BasicAuthentication), callback);
           }
           FakesDelegates.Func<string> hook = this.ToString01;
           if (hook != null)
           {
               return hook();
           }
           if (this.___callBase)
           {
               return base.ToString();
           }
           else
           {
               return ((IStub)this).InstanceBehavior.Result<StubBasicAuthentication, string>(this, "ToString");
           }
       }

#endregion
   }
}
