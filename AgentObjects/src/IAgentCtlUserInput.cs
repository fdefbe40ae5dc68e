namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///What the user chose or said, passed with the Command event.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("F5BE8BD7-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface IAgentCtlUserInput {
        
        /// <returns>Type: BSTR</returns>
        [return: MarshalAs(UnmanagedType.BStr)]
        string Name { [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
