namespace AgentObjects
{
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Extended single command, returned by the collection's indexer and Command. It adds the
    /// caption and voice settings on top of the base command interface; its DispIds, not
    /// declaration order, decide which native property each accessor reaches.
    /// </summary>
    [Guid("B0913410-3B44-11D1-ACBA-00C04FD97575")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlCommandEx : AgentObjects.IAgentCtlCommand
    {
        [DispId(1)]
        string Voice
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(2)]
        string Caption
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(5)]
        bool Enabled
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(6)]
        bool Visible
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(3)]
        int Confidence
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(4)]
        string ConfidenceText
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(7)]
        int HelpContextID
        {
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(8)]
        string VoiceCaption
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// Named collection of commands. Members are looked up by Name strings; Add and Insert return
    /// the base command interface while the indexer and Command return the extended one, so callers
    /// needing the extended properties should fetch the command again by name.
    /// </summary>
    [Guid("F5BE8BE1-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlCommands : System.Collections.IEnumerable
    {
        /// <summary>
        /// Default member (DispId 0), so late-bound callers can index the collection directly by
        /// command name.
        /// </summary>
        [DispId(0)]
        AgentObjects.IAgentCtlCommandEx this[[In()] [MarshalAs(UnmanagedType.BStr)] string Name]
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same lookup as the indexer, exposed as an ordinary method under DispId 15.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCommandEx Command([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(2)]
        int Count
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(3)]
        string Caption
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(4)]
        string Voice
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(5)]
        bool Visible
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Hidden from type browsers by the type library flag; DispId -4 is the standard COM
        /// enumerator slot, so foreach over the collection calls this, and the custom marshaler
        /// wraps the returned COM enumerator as a .NET IEnumerator.
        /// </summary>
        [TypeLibFunc(((short)(1)))]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Only Name is required. The optional arguments are marshaled as VARIANTs, so an omitted
        /// argument reaches the control as a missing value rather than null, and the control
        /// applies its own defaults.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCommand Add([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Caption, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Voice, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Enabled, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Visible);
        
        /// <summary>
        /// RefName names an existing command to position against; Before is an optional VARIANT
        /// that chooses which side of RefName the new command goes on.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCommand Insert([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.BStr)] string RefName, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Before, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Caption, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Voice, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Enabled, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Visible);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveAll();
    }
    
    /// <summary>
    /// Extended collection adding window, font and global voice settings. It inherits the base
    /// collection but must redeclare the inherited members so the vtable layout matches the native
    /// interface.
    /// </summary>
    [Guid("6BA90C01-3910-11D1-ACB3-00C04FD97575")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlCommandsEx : AgentObjects.IAgentCtlCommands
    {
        /// <summary>
        /// Every member of the base collection is redeclared with new and the same DispIds, because
        /// an imported COM interface must list its full vtable in order; removing or reordering any
        /// of these shifts the slots of the members below and calls land on the wrong native
        /// method.
        /// </summary>
        [DispId(0)]
        new AgentObjects.IAgentCtlCommandEx this[[In()] [MarshalAs(UnmanagedType.BStr)] string Name]
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new AgentObjects.IAgentCtlCommandEx Command([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(2)]
        new int Count
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(3)]
        new string Caption
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(4)]
        new string Voice
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(5)]
        new bool Visible
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Same enumerator slot as the base interface, redeclared with new so late-bound and
        /// early-bound foreach both reach DispId -4 through this interface.
        /// </summary>
        [TypeLibFunc(((short)(1)))]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new AgentObjects.IAgentCtlCommand Add([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Caption, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Voice, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Enabled, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Visible);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new AgentObjects.IAgentCtlCommand Insert([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.BStr)] string RefName, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Before, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Caption, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Voice, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Enabled, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Visible);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void Remove([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new void RemoveAll();
        
        /// <summary>
        /// Names the command to treat as the default; it is held as a command name string, not a
        /// command object.
        /// </summary>
        [DispId(16)]
        string DefaultCommand
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(16)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(16)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(17)]
        int HelpContextID
        {
            [DispId(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(21)]
        string FontName
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(21)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(21)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Plain int size; the unit is whatever the control uses for font sizes.
        /// </summary>
        [DispId(23)]
        int FontSize
        {
            [DispId(23)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(23)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(22)]
        string VoiceCaption
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(22)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(22)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Read and write flag controlling the global voice commands for this collection.
        /// </summary>
        [DispId(24)]
        bool GlobalVoiceCommandsEnabled
        {
            [DispId(24)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(24)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
    
    /// <summary>
    /// Commands window: only visibility can be set; position and size are read-only and returned as
    /// 16-bit values.
    /// </summary>
    [Guid("6D0ECB27-9968-11D0-AC6E-00C04FD97575")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlCommandsWindow
    {
        [DispId(5)]
        bool Visible
        {
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Read-only; the window is placed by the control, so positions can be read but not set
        /// through this interface.
        /// </summary>
        [DispId(6)]
        short Left
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(7)]
        short Top
        {
            [DispId(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(8)]
        short Height
        {
            [DispId(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(9)]
        short Width
        {
            [DispId(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// Extends the main control interface with one extra method at DispId 20.
    /// </summary>
    [Guid("8563FF20-8ECC-11D1-B9B4-00C04FD97575")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlEx : AgentObjects.IAgentCtl
    {
        /// <summary>
        /// Both coordinates are optional VARIANTs; omitting them leaves placement of the properties
        /// window to the control.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowDefaultCharacterProperties([Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object x, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object y);
    }
    
    /// <summary>
    /// Property sheet: read-only 16-bit position and size, with settable visibility and current
    /// page.
    /// </summary>
    [Guid("F5BE8BDF-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlPropertySheet
    {
        /// <summary>
        /// DispIds here start at 1 and Visible uses 6 while Page uses 5, so declaration order does
        /// not match DispId order; keep each accessor's DispId paired with its property.
        /// </summary>
        [DispId(1)]
        short Left
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(2)]
        short Top
        {
            [DispId(2)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(3)]
        short Height
        {
            [DispId(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(4)]
        short Width
        {
            [DispId(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(6)]
        bool Visible
        {
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// The page is chosen by name string, not index.
        /// </summary>
        [DispId(5)]
        string Page
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(5)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
    }
}
