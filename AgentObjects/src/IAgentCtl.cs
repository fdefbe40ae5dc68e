namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///The Agent control: the loaded characters and the property sheet.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("F5BE8BD1-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface IAgentCtl {
        
        /// <returns>Type: IAgentCtlCharacters</returns>
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlCharacters Characters { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <returns>Type: IAgentCtlPropertySheet</returns>
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlPropertySheet PropertySheet { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }
}
