/*
 * Declares the control's commands window as a COM-imported interface. Visible can be read and
 * written, while Left, Top, Height and Width are read-only shorts with one getter slot each. Their
 * DispIds, 5 to 9, run in declaration order.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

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
}
