/*
 * Declares a COM-imported collection of named commands. Commands can be added, inserted relative
 * to another command, removed one at a time or all at once, looked up by name and enumerated. The
 * collection also has its own Caption, Voice and Visible. Each member is a call into the COM
 * object. The vtable slot of each member follows the order of declaration.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [Guid("F5BE8BE1-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlCommands : System.Collections.IEnumerable
    {
        /// <summary>
        /// The indexer (DispId 0, the default member) and Command (DispId 15) both look up a
        /// command by Name and return IAgentCtlCommandEx. Add and Insert return the narrower
        /// IAgentCtlCommand.
        /// </summary>
        [DispId(0)]
        AgentObjects.IAgentCtlCommandEx this[[In()] [MarshalAs(UnmanagedType.BStr)] string Name]
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCommandEx Command([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Count is get-only, so it takes a single slot. Caption, Voice and Visible below each take
        /// two slots, getter first and then setter.
        /// </summary>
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
        /// DispId -4 marks the COM enumerator. The custom marshaler turns the native enumerator
        /// into an IEnumerator, so foreach yields each command as an object.
        /// </summary>
        [TypeLibFunc(((short)(1)))]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Only Name is required. Caption, Voice, Enabled and Visible are optional VARIANTs, so any
        /// of them can be left out.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCommand Add([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Caption, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Voice, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Enabled, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Visible);
        
        /// <summary>
        /// Insert needs a second name, RefName, which comes before the optional Before and the same
        /// four optional VARIANTs that Add takes.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCommand Insert([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.BStr)] string RefName, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Before, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Caption, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Voice, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Enabled, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object Visible);
        
        /// <summary>
        /// Remove drops one command by Name. RemoveAll, with DispId 14, clears the whole
        /// collection.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([In()] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveAll();
    }
}
