// Stand-in for the Microsoft Fakes framework: what the generated Stub types build on. A stub's
// member without a delegate asks its behaviour; its observer, if any, hears every call first.
using System;
using System.Collections.Generic;
using System.Reflection;
using Microsoft.QualityTools.Testing.Fakes.Instances;

namespace Microsoft.QualityTools.Testing.Fakes.Stubs
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class StubClassAttribute : Attribute
    {
        public StubClassAttribute(Type stubbedType)
        {
            StubbedType = stubbedType;
        }

        public Type StubbedType { get; }
    }

    public interface IStub
    {
        IStubBehavior InstanceBehavior { get; set; }
    }

    public interface IStub<T> : IStub
    {
    }

    public interface IPartialStub
    {
        bool CallBase { get; set; }
    }

    public interface IStubObservable
    {
        IStubObserver InstanceObserver { get; set; }
    }

    public interface IStubObserver
    {
        void Enter(Type stubbedType, Delegate stubCall, params object[] args);
    }

    public interface IStubBehavior
    {
        TResult Result<TStub, TResult>(TStub target, string name);
        void VoidResult<TStub>(TStub target, string name);
        bool TryGetValue<TValue>(object target, out TValue value);
    }

    /// <summary>The behaviours a stub falls back on; Current is the one for stubs that set none.</summary>
    public static class StubBehaviors
    {
        public static IStubBehavior NotImplemented { get; } = new NotImplementedStubBehavior();
        public static IStubBehavior DefaultValue { get; } = new DefaultValueStubBehavior();
        public static IStubBehavior Current { get; set; } = NotImplemented;

        public static IStubBehavior GetValueOrCurrent(IStubBehavior value) => value ?? Current;
    }

    /// <summary>Current is the observer for stubs that set none; null means no stub is observed.</summary>
    public static class StubObservers
    {
        public static IStubObserver Current { get; set; }

        public static IStubObserver GetValueOrCurrent(IStubObserver value) => value ?? Current;
    }

    public sealed class StubObservedCall
    {
        internal StubObservedCall(Type stubbedType, MethodInfo stubbedMethod, object[] arguments)
        {
            StubbedType = stubbedType;
            StubbedMethod = stubbedMethod;
            Arguments = arguments;
        }

        public Type StubbedType { get; }
        public MethodInfo StubbedMethod { get; }
        public object[] Arguments { get; }
    }

    /// <summary>Records every call made on the stubs it observes.</summary>
    public class StubObserver : IStubObserver
    {
        private readonly List<StubObservedCall> _calls = new List<StubObservedCall>();

        public void Enter(Type stubbedType, Delegate stubCall, params object[] args) =>
            _calls.Add(new StubObservedCall(stubbedType, stubCall.Method, args));

        public StubObservedCall[] GetCalls() => _calls.ToArray();
    }

    /// <summary>The base of interface stubs.</summary>
    public abstract class StubBase<T> : IStub<T>, IStubObservable where T : class
    {
        private IStubBehavior _instanceBehavior;
        private IStubObserver _instanceObserver;

        protected StubBase()
        {
        }

        public IStubBehavior InstanceBehavior
        {
            get => StubBehaviors.GetValueOrCurrent(_instanceBehavior);
            set => _instanceBehavior = value;
        }

        public IStubObserver InstanceObserver
        {
            get => StubObservers.GetValueOrCurrent(_instanceObserver);
            set => _instanceObserver = value;
        }
    }

    public static class StubRuntime
    {
        /// <summary>A delegate of delegateType bound to target's property getter (getter true) or setter.</summary>
        public static Delegate BindProperty(Type delegateType, object target, Type declaringType, string propertyName, bool getter, Type propertyType)
        {
            var property = declaringType.GetProperty(propertyName, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, propertyType, Type.EmptyTypes, null)
                ?? throw new MissingMemberException(declaringType.FullName, propertyName);
            return Delegate.CreateDelegate(delegateType, target, getter ? property.GetGetMethod(true) : property.GetSetMethod(true));
        }
    }

    /// <summary>A value that a getter and a setter share.</summary>
    public sealed class StubValueHolder<T>
    {
        private T _value;

        public StubValueHolder(T initialValue)
        {
            _value = initialValue;
        }

        public FakesDelegates.Func<T> GetGetter() => () => _value;

        public FakesDelegates.Action<T> GetSetter() => value => _value = value;
    }

    /// <summary>Thrown by the NotImplemented behaviour, naming the member that has no delegate.</summary>
    public class StubNotImplementedException : NotImplementedException
    {
        public StubNotImplementedException(string memberName)
            : base($"The stub member {memberName} is not implemented: set its delegate, CallBase or another behaviour.")
        {
        }
    }
}

namespace Microsoft.QualityTools.Testing.Fakes.Instances
{
    using Microsoft.QualityTools.Testing.Fakes.Stubs;

    internal sealed class NotImplementedStubBehavior : IStubBehavior
    {
        public TResult Result<TStub, TResult>(TStub target, string name) => throw new StubNotImplementedException(name);

        public void VoidResult<TStub>(TStub target, string name) => throw new StubNotImplementedException(name);

        public bool TryGetValue<TValue>(object target, out TValue value)
        {
            value = default;
            return false;
        }
    }

    internal sealed class DefaultValueStubBehavior : IStubBehavior
    {
        public TResult Result<TStub, TResult>(TStub target, string name) => default;

        public void VoidResult<TStub>(TStub target, string name)
        {
        }

        public bool TryGetValue<TValue>(object target, out TValue value)
        {
            value = default;
            return true;
        }
    }
}
