/*
 * Declares the property sheet that AxAgent.PropertySheet returns from the control. It has four
 * read-only shorts for position and size, a read-write Visible and a read-write Page string. In
 * AgentCtl's PropertySheet only Visible works, by showing or hiding a window; the other members
 * throw NotSupportedException.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [Guid("F5BE8BDF-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlPropertySheet
    {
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
        
        /// <summary>
        /// Visible has DispId 6 but is declared before Page, which has DispId 5. The vtable follows
        /// declaration order, so keep this order when editing.
        /// </summary>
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
