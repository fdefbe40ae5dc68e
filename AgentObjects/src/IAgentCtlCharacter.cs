namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Commands and properties for a loaded character.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("F5BE8BD9-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface IAgentCtlCharacter {
        
        /// <returns>Type: IAgentCtlBalloonEx</returns>
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlBalloonEx Balloon { [DispId(23)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <returns>Type: IAgentCtlCommandsEx</returns>
        [DispId(25)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlCommandsEx Commands { [DispId(25)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        /// <returns>Type: BSTR</returns>
        [DispId(24)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Name { [DispId(24)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(24)] [param: In()] [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        /// <returns>Type: BSTR</returns>
        [DispId(28)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Description { [DispId(28)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(28)] [param: In()] [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        /// <returns>Type: short</returns>
        [DispId(2)]
        bool Visible { [DispId(2)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(3)]
        short Left { [DispId(3)] get; [DispId(3)] set; }
        
        /// <returns>Type: short</returns>
        [DispId(4)]
        short Top { [DispId(4)] get; [DispId(4)] set; }
        
        /// <returns>Type: short</returns>
        [DispId(5)]
        short Height { [DispId(5)] get; [DispId(5)] set; }
        
        /// <returns>Type: short</returns>
        [DispId(6)]
        short Width { [DispId(6)] get; [DispId(6)] set; }
        
        /// <returns>Type: int</returns>
        [DispId(10)]
        int Speed { [DispId(10)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(11)]
        int Pitch { [DispId(11)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(29)]
        bool IdleOn { [DispId(29)] get; [DispId(29)] set; }

        /// <summary>
        ///Activate method
        ///</summary>
        /// <param name="State">Type: VARIANT</param>
        /// <returns>Type: short</returns>
        [DispId(26)]
        bool Activate([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object State);

        /// <summary>
        ///Play method
        ///</summary>
        /// <param name="Animation">Type: BSTR</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Play([In()] [MarshalAs(UnmanagedType.BStr)] string Animation);

        /// <summary>
        ///Get method
        ///</summary>
        /// <param name="Type">Type: BSTR</param>
        /// <param name="Name">Type: BSTR</param>
        /// <param name="Queue">Type: VARIANT</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Get([In()] [MarshalAs(UnmanagedType.BStr)] string Type, [In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Queue);

        /// <summary>
        ///Stop method
        ///</summary>
        /// <param name="Request">Type: VARIANT</param>
        [DispId(14)]
        void Stop([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Request);

        /// <summary>
        ///Wait method
        ///</summary>
        /// <param name="WaitForRequest">Type: IDispatch *</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(22)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Wait([In()] [MarshalAs(UnmanagedType.IDispatch)] object WaitForRequest);

        /// <summary>
        ///Interrupt method
        ///</summary>
        /// <param name="InterruptRequest">Type: IDispatch *</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(21)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Interrupt([In()] [MarshalAs(UnmanagedType.IDispatch)] object InterruptRequest);

        /// <summary>
        ///Speak method
        ///</summary>
        /// <param name="Text">Type: VARIANT</param>
        /// <param name="Url">Type: VARIANT</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Speak([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Text, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Url);

        /// <summary>
        ///GestureAt method
        ///</summary>
        /// <param name="x">Type: short</param>
        /// <param name="y">Type: short</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest GestureAt([In()] short x, [In()] short y);

        /// <summary>
        ///MoveTo method
        ///</summary>
        /// <param name="x">Type: short</param>
        /// <param name="y">Type: short</param>
        /// <param name="Speed">Type: VARIANT</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(18)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest MoveTo([In()] short x, [In()] short y, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Speed);

        /// <summary>
        ///Hide method
        ///</summary>
        /// <param name="Fast">Type: VARIANT</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Hide([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Fast);

        /// <summary>
        ///Show method
        ///</summary>
        /// <param name="Fast">Type: VARIANT</param>
        /// <returns>Type: IAgentCtlRequest</returns>
        [DispId(20)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IAgentCtlRequest Show([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Fast);

        /// <summary>
        ///StopAll method
        ///</summary>
        /// <param name="Types">Type: VARIANT</param>
        [DispId(31)]
        void StopAll([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object Types);
        
        /// <returns>Type: short</returns>
        [DispId(32)]
        short MoveCause { [DispId(32)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(33)]
        short VisibilityCause { [DispId(33)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(34)]
        bool HasOtherClients { [DispId(34)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(35)]
        bool SoundEffectsOn { [DispId(35)] get; [DispId(35)] set; }
        
        /// <returns>Type: BSTR</returns>
        [DispId(36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExtraData { [DispId(36)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
