namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Properties of the character's balloon.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("F5BE8BD3-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface IAgentCtlBalloon {
        
        /// <returns>Type: short</returns>
        [DispId(1)]
        bool Enabled { [DispId(1)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(2)]
        int NumberOfLines { [DispId(2)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(3)]
        int CharsPerLine { [DispId(3)] get; }
        
        /// <returns>Type: BSTR</returns>
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FontName { [DispId(4)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(4)] [param: In()] [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        /// <returns>Type: int</returns>
        [DispId(5)]
        int FontSize { [DispId(5)] get; [DispId(5)] [param: In()] set; }
        
        /// <returns>Type: short</returns>
        [DispId(10)]
        bool FontBold { [DispId(10)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(11)]
        bool FontItalic { [DispId(11)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(12)]
        bool FontStrikethru { [DispId(12)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(13)]
        bool FontUnderline { [DispId(13)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(7)]
        int ForeColor { [DispId(7)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(8)]
        int BackColor { [DispId(8)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(9)]
        int BorderColor { [DispId(9)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(14)]
        bool Visible { [DispId(14)] get; [DispId(14)] [param: In()] set; }
        
        /// <returns>Type: short</returns>
        [DispId(15)]
        short FontCharSet { [DispId(15)] get; [DispId(15)] [param: In()] set; }
    }
}
