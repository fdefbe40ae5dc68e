/*
 * Declares a COM-imported interface that inherits IAgentCtlCommand, repeats all six of its
 * properties in the same order with the same DispIds, and then appends HelpContextID at DispId 7
 * and VoiceCaption at DispId 8. Keeping the repeated block first and identical lets the base slots
 * line up before the two new properties.
 */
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
            // The setter carries no In or MarshalAs, but a by-value string parameter on a COM
            // interface defaults to an in-only BSTR. It therefore marshals the same way as the
            // base setter with its explicit attributes.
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
        
        /// <summary>
        /// HelpContextID passes a plain int each way with no range check on this side.
        /// </summary>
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
        
        /// <summary>
        /// VoiceCaption sits last. Placing a new property above it would move its vtable slot, and
        /// early-bound calls would reach the wrong native accessor.
        /// </summary>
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
}
