/*
 * Declares the dispatch-only sink interface through which the control raises Click, DblClick and
 * Command, along with the managed event interface and the delegate types that wrap it. Because
 * _AgentEvents is InterfaceIsIDispatch, calls arrive through IDispatch::Invoke and not through
 * vtable slots. Adding a handler to an event of _AgentEvents_Event goes through
 * _AgentEvents_EventProvider, and each delegate type fixes the argument list that a handler
 * receives.
 */
namespace AgentObjects {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///Events of the Agent control. The control calls these on every sink advised on its
    /// connection point for this IID.
    ///</summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(((short)(4096)))]
    [Guid("F5BE8BD4-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport()]
    public interface _AgentEvents {
        
        /// <summary>
        /// Button, Shift, x and y are 16-bit shorts, so coordinates range from -32768 to 32767.
        /// </summary>
        void Click([In()] [MarshalAs(UnmanagedType.BStr)] string CharacterID, [In()] short Button, [In()] short Shift, [In()] short x, [In()] short y);
        
        void DblClick([In()] [MarshalAs(UnmanagedType.BStr)] string CharacterID, [In()] short Button, [In()] short Shift, [In()] short x, [In()] short y);
        
        /// <summary>
        /// UserInput arrives as an object wrapping the IDispatch. Casting it to IAgentCtlUserInput
        /// queries the COM object for that interface and throws InvalidCastException if the object
        /// does not support it.
        /// </summary>
        void Command([In()] [MarshalAs(UnmanagedType.IDispatch)] object UserInput);
    }
    
    /// <summary>
    ///The events of _AgentEvents as .NET events; _AgentEvents_EventProvider advises a sink
    /// for each handler added.
    ///</summary>
    [ComEventInterface(typeof(_AgentEvents), typeof(_AgentEvents_EventProvider))]
    [TypeLibType(((short)(16)))]
    [ComVisible(false)]
    public interface _AgentEvents_Event {
        
        event _AgentEvents_ActivateInputEventHandler ActivateInput;
        
        /// <summary>
        /// Click handlers receive the same five arguments as the Click sink method, in the same
        /// order.
        /// </summary>
        event _AgentEvents_ClickEventHandler Click;
        
        event _AgentEvents_DblClickEventHandler DblClick;
        
        event _AgentEvents_CommandEventHandler Command;
    }
    
    /// <summary>
    /// Strings arrive as managed strings, 16-bit values as short, BookmarkID as int and Status as
    /// bool.
    /// </summary>
    public delegate void _AgentEvents_ActivateInputEventHandler(string CharacterID);
    public delegate void _AgentEvents_DeactivateInputEventHandler(string CharacterID);
    public delegate void _AgentEvents_ClickEventHandler(string CharacterID, short Button, short Shift, short x, short y);
    public delegate void _AgentEvents_DblClickEventHandler(string CharacterID, short Button, short Shift, short x, short y);
    public delegate void _AgentEvents_DragStartEventHandler(string CharacterID, short Button, short Shift, short x, short y);
    public delegate void _AgentEvents_DragCompleteEventHandler(string CharacterID, short Button, short Shift, short x, short y);
    public delegate void _AgentEvents_ShowEventHandler(string CharacterID, short Cause);
    public delegate void _AgentEvents_HideEventHandler(string CharacterID, short Cause);
    public delegate void _AgentEvents_RequestStartEventHandler(object Request);
    public delegate void _AgentEvents_RequestCompleteEventHandler(object Request);
    /// <summary>
    /// Restart and Shutdown handlers take no arguments.
    /// </summary>
    public delegate void _AgentEvents_RestartEventHandler();
    public delegate void _AgentEvents_ShutdownEventHandler();
    public delegate void _AgentEvents_BookmarkEventHandler(int BookmarkID);
    public delegate void _AgentEvents_CommandEventHandler(object UserInput);
    public delegate void _AgentEvents_IdleStartEventHandler(string CharacterID);
    public delegate void _AgentEvents_IdleCompleteEventHandler(string CharacterID);
    /// <summary>
    /// Move puts x and y before Cause, while the Click-style handlers put the coordinates last, so
    /// argument order differs between these delegates.
    /// </summary>
    public delegate void _AgentEvents_MoveEventHandler(string CharacterID, short x, short y, short Cause);
    public delegate void _AgentEvents_SizeEventHandler(string CharacterID, short Width, short Height);
    public delegate void _AgentEvents_BalloonShowEventHandler(string CharacterID);
    public delegate void _AgentEvents_BalloonHideEventHandler(string CharacterID);
    public delegate void _AgentEvents_HelpCompleteEventHandler(string CharacterID, string Name, short Cause);
    public delegate void _AgentEvents_ListenStartEventHandler(string CharacterID);
    public delegate void _AgentEvents_ListenCompleteEventHandler(string CharacterID, short Cause);
    /// <summary>
    /// The GUID arrives as a string, not a System.Guid. Parse it with Guid.Parse if a value type is
    /// needed, and note that this throws on a malformed string.
    /// </summary>
    public delegate void _AgentEvents_DefaultCharacterChangeEventHandler(string GUID);
    public delegate void _AgentEvents_AgentPropertyChangeEventHandler();
    public delegate void _AgentEvents_ActiveClientChangeEventHandler(string CharacterID, bool Status);
}
