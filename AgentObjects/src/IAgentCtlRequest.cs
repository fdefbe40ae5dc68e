namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///A request queued for a character by Play, Speak, MoveTo, Show and the like.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("F5BE8BD2-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface IAgentCtlRequest {
    }
}
