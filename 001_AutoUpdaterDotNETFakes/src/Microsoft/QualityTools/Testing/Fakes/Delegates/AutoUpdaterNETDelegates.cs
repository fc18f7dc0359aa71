namespace Microsoft.QualityTools.Testing.Fakes.Delegates
{
    /// <summary>
    /// Defines the delegates used by the AutoUpdaterDotNET.
    /// </summary>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public static class AutoUpdaterNETDelegates
    {
        /// <summary>
        /// Defines the method that will be invoked instead of the faked method.
        /// </summary>
        public delegate void Ref0Action1<TRef0>(ref TRef0 webClient);
        
        /// <summary>
        /// Defines the method that will be invoked instead of the faked method.
        /// </summary>
        public delegate void Ref1Action2<T0, TRef1>(T0 @this, ref TRef1 webClient);
    }
}
