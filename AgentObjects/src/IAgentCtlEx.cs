/*
 * Extends the control interface with ShowDefaultCharacterProperties, whose optional x and y are
 * VARIANTs. AxAgent holds the control through this interface, and AgentCtl throws
 * NotSupportedException from that method.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [Guid("8563FF20-8ECC-11D1-B9B4-00C04FD97575")]
    [ComImport()]
    [TypeLibType(((short)(4160)))]
    public interface IAgentCtlEx : AgentObjects.IAgentCtl
    {
        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowDefaultCharacterProperties([Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object x, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object y);
    }
}
