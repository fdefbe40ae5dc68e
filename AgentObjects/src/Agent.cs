namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Agent control: the control interface and its events, created as AgentClass.
    ///</summary>
    [Guid("8563FF20-8ECC-11D1-B9B4-00C04FD97575")]
    [CoClass(typeof(AgentClass))]
    [ComImport()]
    public interface Agent : IAgentCtlEx, _AgentEvents_Event {
    }
}
