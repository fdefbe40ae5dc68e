/*
 * Extends the commands collection with settings for the default command, help context, font, voice
 * caption and global voice commands. A COM-imported interface takes its vtable only from its own
 * declarations. For that reason every member of IAgentCtlCommands is declared again here with new,
 * in the same order and with the same DispIds, and the six new properties follow them. Early-bound
 * calls through either interface therefore reach the same slots for the shared members, and the
 * new slots sit after all of them.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [Guid("6BA90C01-3910-11D1-ACB3-00C04FD97575")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlCommandsEx : AgentObjects.IAgentCtlCommands
    {
        /// <summary>
        /// Each member declared again must match the base member's return type, parameters and
        /// marshaling, as well as its position. A mismatch would change how the call is marshaled,
        /// but only through this interface.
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
        /// The attributes on this enumerator are listed in a different order than in the base,
        /// which makes no difference. What matters is that it stays between Visible and Add.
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
        /// The new members start here. DefaultCommand is a BSTR property whose getter slot comes
        /// before its setter slot, like every read-write property in this file.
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
        
        /// <summary>
        /// After HelpContextID the DispIds jump from 17 to 21. The gap does not touch the vtable
        /// layout, which depends only on declaration order.
        /// </summary>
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
        
        /// <summary>
        /// FontName (21) is declared before FontSize (23) and VoiceCaption (22). The slots follow
        /// this order, so the early-bound FontSize pair comes right after FontName's setter even
        /// though its DispId is higher than VoiceCaption's. Swapping them would send early-bound
        /// calls to the wrong property, while late-bound calls by DispId would still work.
        /// </summary>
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
        /// GlobalVoiceCommandsEnabled takes the last two slots. A member declared above it would
        /// shift its slots and those of every member after the new one.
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
}
