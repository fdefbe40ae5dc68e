namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Information about the status of audio output and input for the
    ///          character.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("F5BE8BF0-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface IAgentCtlAudioObjectEx : IAgentCtlAudioObject {
        
        /// <returns>Type: short</returns>
        [DispId(1)]
        new bool Enabled { [DispId(1)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(2)]
        new bool SoundEffects { [DispId(2)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(3)]
        short Status { [DispId(3)] get; }
    }
}
