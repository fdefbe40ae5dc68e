namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Properties of the character's balloon.
    ///</summary>
    [TypeLibType(((short)(4160)))]
    [Guid("822DB1C0-8879-11D1-9EC6-00C04FD7081F")]
    [ComImport()]
    public interface IAgentCtlBalloonEx : IAgentCtlBalloon {
        
        /// <returns>Type: short</returns>
        [DispId(1)]
        new bool Enabled { [DispId(1)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(2)]
        new int NumberOfLines { [DispId(2)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(3)]
        new int CharsPerLine { [DispId(3)] get; }
        
        /// <returns>Type: BSTR</returns>
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        new string FontName { [DispId(4)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(4)] [param: In()] [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        /// <returns>Type: int</returns>
        [DispId(5)]
        new int FontSize { [DispId(5)] get; [DispId(5)] [param: In()] set; }
        
        /// <returns>Type: short</returns>
        [DispId(10)]
        new bool FontBold { [DispId(10)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(11)]
        new bool FontItalic { [DispId(11)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(12)]
        new bool FontStrikethru { [DispId(12)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(13)]
        new bool FontUnderline { [DispId(13)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(7)]
        new int ForeColor { [DispId(7)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(8)]
        new int BackColor { [DispId(8)] get; }
        
        /// <returns>Type: int</returns>
        [DispId(9)]
        new int BorderColor { [DispId(9)] get; }
        
        /// <returns>Type: short</returns>
        [DispId(14)]
        new bool Visible { [DispId(14)] get; [DispId(14)] [param: In()] set; }
        
        /// <returns>Type: short</returns>
        [DispId(15)]
        new short FontCharSet { [DispId(15)] get; [DispId(15)] [param: In()] set; }
        
        /// <returns>Type: int</returns>
        [DispId(16)]
        int Style { [DispId(16)] get; [DispId(16)] [param: In()] set; }
    }
}
