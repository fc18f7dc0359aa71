// Stand-in for the Microsoft Fakes framework: shims. ShimRuntime resolves the member a generated
// setter names and detours it with Lib.Harmony, so the shim delegate runs in place of its body:
// for one object, or for every instance when the instance is null. Only inside a ShimsContext.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.ExceptionServices;
using HarmonyLib;
using Microsoft.QualityTools.Testing.Fakes.Instances;

namespace Microsoft.QualityTools.Testing.Fakes.Shims
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class ShimClassAttribute : Attribute
    {
        public ShimClassAttribute(Type shimmedType)
        {
            ShimmedType = shimmedType;
        }

        public Type ShimmedType { get; }
    }

    /// <summary>Names the member a shim setter detours; flags are its BindingFlags.</summary>
    [AttributeUsage(AttributeTargets.Method | AttributeTargets.Property)]
    public sealed class ShimMethodAttribute : Attribute
    {
        public ShimMethodAttribute(string memberName, int flags)
        {
            MemberName = memberName;
            Flags = (BindingFlags)flags;
        }

        public string MemberName { get; }
        public BindingFlags Flags { get; }
    }

    public interface IShimBehavior
    {
    }

    /// <summary>What a shimmed type's members without a shim do: run (CurrentProxy) or throw (NotImplemented).</summary>
    public static class ShimBehaviors
    {
        public static IShimBehavior CurrentProxy { get; } = new ShimBehavior();
        public static IShimBehavior NotImplemented { get; } = new ShimBehavior();

        public static void AttachToType(Type type, IShimBehavior behavior) => ShimRuntime.AttachBehavior(type, behavior);
    }

    public abstract class ShimBase
    {
        /// <summary>The shimmed type is named by the subclass; every detour is keyed by its member instead.</summary>
        protected ShimBase(Type shimmedType)
        {
        }
    }

    public abstract class ShimBase<T> : ShimBase where T : class
    {
        /// <summary>Shims a new, uninitialised instance (none for a delegate type, whose per-instance setters are then type-wide).</summary>
        protected ShimBase() : base(typeof(T))
        {
            if (!typeof(Delegate).IsAssignableFrom(typeof(T)))
                Instance = (T)RuntimeHelpers.GetUninitializedObject(typeof(T));
        }

        protected ShimBase(T instance) : base(typeof(T))
        {
            Instance = instance;
        }

        public T Instance { get; }
    }

    /// <summary>Thrown by a member of a type whose behaviour is NotImplemented when no shim is set for it.</summary>
    public class ShimNotImplementedException : NotImplementedException
    {
        public ShimNotImplementedException(MethodBase member)
            : base($"The shimmed member {member.DeclaringType.FullName}.{member.Name} is not implemented: set its shim.")
        {
        }
    }

    public static class ShimRuntime
    {
        private sealed class Detour
        {
            public Type Target;
            public Func<object, object[], object> AllInstances;
            public readonly Dictionary<object, Func<object, object[], object>> PerInstance =
                new Dictionary<object, Func<object, object[], object>>(ReferenceEqualityComparer.Instance);
        }

        private static readonly object Gate = new object();
        private static readonly Dictionary<MethodBase, Detour> Detours = new Dictionary<MethodBase, Detour>();
        private static readonly Dictionary<Type, IShimBehavior> Behaviors = new Dictionary<Type, IShimBehavior>();
        private static Harmony _harmony;

        internal static void Open()
        {
            lock (Gate)
            {
                if (_harmony != null)
                    throw new InvalidOperationException("A ShimsContext is already open.");
                // Shims here need only Lib.Harmony, whereas Microsoft Fakes detours a shimmed
                // member only when the test runs under its instrumenting profiler.
                _harmony = new Harmony("Microsoft.QualityTools.Testing.Fakes.ShimsContext");
            }
        }

        internal static void Close()
        {
            lock (Gate)
            {
                _harmony?.UnpatchAll(_harmony.Id);
                _harmony = null;
                Detours.Clear();
                Behaviors.Clear();
            }
        }

        public static void SetShimPublicStatic(Delegate stub, Type target, string name, Type returnType, Type[] paramTypes) =>
            SetShim(BindingFlags.Public | BindingFlags.Static, stub, target, null, name, returnType, paramTypes);

        public static void SetShimNonPublicStatic(Delegate stub, Type target, string name, Type returnType, Type[] paramTypes) =>
            SetShim(BindingFlags.NonPublic | BindingFlags.Static, stub, target, null, name, returnType, paramTypes);

        public static void SetShimPublicInstance(Delegate stub, Type target, object instance, string name, Type returnType, params Type[] paramTypes) =>
            SetShim(BindingFlags.Public | BindingFlags.Instance, stub, target, instance, name, returnType, paramTypes);

        public static void SetShimNonPublicInstance(Delegate stub, Type target, object instance, string name, Type returnType, params Type[] paramTypes) =>
            SetShim(BindingFlags.NonPublic | BindingFlags.Instance, stub, target, instance, name, returnType, paramTypes);

        /// <summary>Routes TInterface's methods on the shim's instance (every instance when it has none) to target's.</summary>
        public static void Bind<TInstance, TShim, TInterface>(TShim shim, TInterface target)
            where TInstance : class where TShim : ShimBase<TInstance>
        {
            var map = typeof(TInstance).GetInterfaceMap(typeof(TInterface));
            for (var i = 0; i < map.TargetMethods.Length; i++)
            {
                var interfaceMethod = map.InterfaceMethods[i];
                Register(map.TargetMethods[i], typeof(TInstance), shim.Instance, (_, args) => Invoke(() => interfaceMethod.Invoke(target, args)));
            }
        }

        internal static void AttachBehavior(Type type, IShimBehavior behavior)
        {
            lock (Gate)
            {
                RequireContext(type.FullName);
                Behaviors[type] = behavior;
                if (behavior != ShimBehaviors.NotImplemented)
                    return;
                const BindingFlags all = BindingFlags.DeclaredOnly | BindingFlags.Instance | BindingFlags.Static | BindingFlags.Public | BindingFlags.NonPublic;
                foreach (var method in type.GetMethods(all).Where(m => !m.IsAbstract && !m.ContainsGenericParameters && !IsRuntimeProvided(m)))
                    DetourOf(method, type);
            }
        }

        private static void SetShim(BindingFlags flags, Delegate stub, Type target, object instance, string name, Type returnType, Type[] paramTypes)
        {
            var method = Resolve(flags, target, name, returnType, paramTypes);
            if (IsRuntimeProvided(method))
                throw new NotSupportedException($"{target.FullName}.{name} is provided by the runtime and has no body to detour.");
            var offset = method.IsStatic ? 0 : 1;
            Register(method, target, instance, stub == null ? null : (self, args) =>
            {
                var arguments = new object[args.Length + offset];
                if (offset == 1)
                    arguments[0] = self;
                args.CopyTo(arguments, offset);
                var result = Invoke(() => stub.DynamicInvoke(arguments));
                Array.Copy(arguments, offset, args, 0, args.Length);
                return result;
            });
        }

        private static MethodBase Resolve(BindingFlags flags, Type target, string name, Type returnType, Type[] paramTypes)
        {
            flags |= BindingFlags.DeclaredOnly;
            MethodBase method = name switch
            {
                ".ctor" => target.GetConstructor(flags, null, paramTypes, null),
                ".cctor" => target.TypeInitializer,
                _ => target.GetMethods(flags).FirstOrDefault(m => m.Name == name && m.ReturnType == returnType &&
                                                                   m.GetParameters().Select(p => p.ParameterType).SequenceEqual(paramTypes)),
            };
            return method ?? throw new MissingMethodException(target.FullName, name);
        }

        private static bool IsRuntimeProvided(MethodBase method) =>
            (method.MethodImplementationFlags & MethodImplAttributes.Runtime) != 0;

        private static void Register(MethodBase method, Type target, object instance, Func<object, object[], object> thunk)
        {
            lock (Gate)
            {
                RequireContext($"{target.FullName}.{method.Name}");
                var detour = DetourOf(method, target);
                if (instance == null)
                    detour.AllInstances = thunk;
                else if (thunk == null)
                    detour.PerInstance.Remove(instance);
                else
                    detour.PerInstance[instance] = thunk;
            }
        }

        private static Detour DetourOf(MethodBase method, Type target)
        {
            if (Detours.TryGetValue(method, out var detour))
                return detour;
            var returnsValue = method is MethodInfo info && info.ReturnType != typeof(void);
            var prefix = typeof(ShimRuntime).GetMethod(returnsValue ? nameof(PrefixWithResult) : nameof(Prefix), BindingFlags.NonPublic | BindingFlags.Static);
            _harmony.Patch(method, prefix: new HarmonyMethod(prefix));
            return Detours[method] = new Detour { Target = target };
        }

        private static void RequireContext(string member)
        {
            if (_harmony == null)
                throw new InvalidOperationException($"A shim of {member} can only be set inside a ShimsContext (ShimsContext.Create()).");
        }

        private static object Invoke(Func<object> call)
        {
            try
            {
                return call();
            }
            catch (TargetInvocationException exception) when (exception.InnerException != null)
            {
                ExceptionDispatchInfo.Capture(exception.InnerException).Throw();
                throw;
            }
        }

        private static bool Prefix(MethodBase __originalMethod, object __instance, object[] __args) =>
            Dispatch(__originalMethod, __instance, __args, out _);

        private static bool PrefixWithResult(MethodBase __originalMethod, object __instance, object[] __args, ref object __result)
        {
            var runOriginal = Dispatch(__originalMethod, __instance, __args, out var result);
            if (!runOriginal)
                __result = result;
            return runOriginal;
        }

        /// <summary>Runs the shim for this call, if any, and returns whether the original body must run.</summary>
        private static bool Dispatch(MethodBase method, object instance, object[] args, out object result)
        {
            result = null;
            Func<object, object[], object> thunk = null;
            Detour detour;
            IShimBehavior behavior = null;
            lock (Gate)
            {
                if (!Detours.TryGetValue(method, out detour))
                    return true;
                var ofTarget = instance == null || detour.Target.IsInstanceOfType(instance);
                if (instance == null || !detour.PerInstance.TryGetValue(instance, out thunk))
                    thunk = ofTarget ? detour.AllInstances : null;
                if (ofTarget)
                    Behaviors.TryGetValue(detour.Target, out behavior);
            }
            if (thunk != null)
            {
                result = thunk(instance, args);
                return false;
            }
            if (behavior == ShimBehaviors.NotImplemented)
                throw new ShimNotImplementedException(method);
            return true;
        }
    }
}

namespace Microsoft.QualityTools.Testing.Fakes.Instances
{
    using Microsoft.QualityTools.Testing.Fakes.Shims;

    internal sealed class ShimBehavior : IShimBehavior
    {
    }
}
