namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;
    using System.Collections;
    
    
    /// <summary>
    ///Collection of gesture and state animation names
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("8B77181C-D3EF-11D1-8500-00C04FA34A14")]
    [ComImport()]
    public interface IAgentCtlAnimationNames : IEnumerable {
        
        /// <returns>Type: IUnknown</returns>
        [DispId(-4)]
        [TypeLibFunc(((short)(1)))]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        IEnumerator GetEnumerator();
    }
}
