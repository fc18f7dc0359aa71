// Stand-in for the Microsoft Fakes framework (not served by any registry here): the delegate types
// of the generated code, Uncurrify, and ShimsContext, the scope in which shims are set.
using System;
using Microsoft.QualityTools.Testing.Fakes.Shims;

namespace Microsoft.QualityTools.Testing.Fakes
{
    public static class FakesDelegates
    {
        public delegate void Action();
        public delegate void Action<T1>(T1 arg1);
        public delegate void Action<T1, T2>(T1 arg1, T2 arg2);
        public delegate void Action<T1, T2, T3>(T1 arg1, T2 arg2, T3 arg3);
        public delegate TResult Func<TResult>();
        public delegate TResult Func<T1, TResult>(T1 arg1);
        public delegate TResult Func<T1, T2, TResult>(T1 arg1, T2 arg2);
        public delegate TResult Func<T1, T2, T3, TResult>(T1 arg1, T2 arg2, T3 arg3);
        public delegate TResult Func<T1, T2, T3, T4, TResult>(T1 arg1, T2 arg2, T3 arg3, T4 arg4);
    }

    /// <summary>Turns a shim delegate without an instance argument into one that takes the instance first, and ignores it.</summary>
    public static class FakesExtensions
    {
        public static FakesDelegates.Action<TInstance> Uncurrify<TInstance>(this FakesDelegates.Action shim) =>
            shim == null ? null : _ => shim();

        public static FakesDelegates.Func<TInstance, TResult> Uncurrify<TInstance, TResult>(this FakesDelegates.Func<TResult> shim) =>
            shim == null ? null : _ => shim();

        public static FakesDelegates.Action<TInstance, T1> Uncurrify<TInstance, T1>(this FakesDelegates.Action<T1> shim) =>
            shim == null ? null : (_, arg1) => shim(arg1);

        public static FakesDelegates.Func<TInstance, T1, T2, TResult> Uncurrify<TInstance, T1, T2, TResult>(this FakesDelegates.Func<T1, T2, TResult> shim) =>
            shim == null ? null : (_, arg1, arg2) => shim(arg1, arg2);

        public static FakesDelegates.Func<TInstance, T1, T2, T3, TResult> Uncurrify<TInstance, T1, T2, T3, TResult>(this FakesDelegates.Func<T1, T2, T3, TResult> shim) =>
            shim == null ? null : (_, arg1, arg2, arg3) => shim(arg1, arg2, arg3);
    }

    /// <summary>The scope of the shims set inside it: disposing it puts every shimmed member back as it was.</summary>
    public sealed class ShimsContext : IDisposable
    {
        private ShimsContext()
        {
        }

        public static IDisposable Create()
        {
            ShimRuntime.Open();
            return new ShimsContext();
        }

        public void Dispose() => ShimRuntime.Close();
    }
}
