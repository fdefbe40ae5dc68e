/*
 * Declares the managed view of a COM interface so .NET code can call a character object from a COM
 * server: read or set its properties, queue requests such as Play, Speak, MoveTo and Show, and
 * reach its balloon, commands and animation-name objects. No member has a managed body. Each call
 * goes through the runtime's COM interop layer to the COM object behind a runtime callable
 * wrapper. Strings cross as BSTRs, optional arguments as VARIANTs, and returned objects as
 * interface pointers. By default a failing HRESULT from any member is thrown as an exception, and
 * the declared return value comes from the COM method's retval parameter.
 */
namespace AgentObjects
{
    using System;
    using System.ComponentModel;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Diagnostics.CodeAnalysis;

    /// <summary>
    /// ComImport means the runtime never builds this type itself. A cast of a COM object to this
    /// interface succeeds only if the object answers QueryInterface for the GUID below, so the GUID
    /// must match the COM type exactly. With no InterfaceTypeAttribute, the runtime treats the
    /// interface as dual, so early-bound calls use vtable slots laid out in the order members are
    /// declared here. Reordering, inserting or deleting a member moves every later slot and sends
    /// calls to the wrong COM method, even though each DispId stays correct.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("DE8EF600-2F82-11D1-ACAC-00C04FD97575")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IAgentCtlCharacterEx : AgentObjects.IAgentCtlCharacter
    {
        
        /// <summary>
        /// The property and its getter carry the same DispId, 23. Late-bound IDispatch callers find
        /// the member by that number. Early-bound callers find it by its vtable position. The
        /// returned interface pointer is wrapped as IAgentCtlBalloonEx, so its members can be
        /// called directly without a further cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        AgentObjects.IAgentCtlBalloonEx Balloon
        {
            // InternalCall with no body is how a ComImport member is declared. The runtime
            // supplies the call that forwards to the COM object. Adding a body here would not
            // compile.
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// DispId 25 comes after Name's 24 in the id numbering but before it in declaration order.
        /// Dispatch ids need not follow vtable order. Both must match the COM type on their own
        /// terms.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        AgentObjects.IAgentCtlCommandsEx Commands
        {
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Both accessors marshal the string as a BSTR. The setter's In attribute sends the string
        /// only toward the COM side, and nothing is copied back. A null managed string is passed as
        /// a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        string Name
        {
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// This property has the same get/set BSTR pattern as Name, under DispId 28.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        string Description
        {
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Only a getter is declared, so assigning Visible from managed code does not compile. The
        /// value is read from the COM object each time it is accessed, not cached in the wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Visible
        {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Left is a 16-bit signed value, so only -32768 to 32767 can be passed. An int computed in
        /// managed code must be narrowed first. In an unchecked context (short)40000 becomes
        /// -25536, which would place the character far off to the left. A checked cast throws
        /// OverflowException instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        short Left
        {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Top has the same 16-bit signed range and narrowing concern as Left. Its DispId is 4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        short Top
        {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Height is a short like the position properties. Compare it with OriginalHeight, which is
        /// read-only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        short Height
        {
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Width is a short get/set property with DispId 6, laid out like Height.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        short Width
        {
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Speed is read-only here. MoveTo accepts a separate optional Speed argument as a VARIANT,
        /// so the speed of one move is passed per call rather than set through this property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        int Speed
        {
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Pitch is a read-only int, fetched from the COM object on each access.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        int Pitch
        {
            [System.Runtime.InteropServices.DispIdAttribute(11)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// With no MarshalAs attribute, a bool on a COM interface crosses as VARIANT_BOOL. True
        /// becomes -1 and false becomes 0 on the COM side, so the managed value round-trips
        /// unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        bool IdleOn
        {
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// State is an object marshaled as a VARIANT and marked Optional. If a C# caller omits it,
        /// Type.Missing is passed, which reaches COM as a "parameter not found" VARIANT so the
        /// server can apply its own default. The bool result is the COM method's retval.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Activate([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object State);

        /// <summary>
        /// The animation name goes in as a BSTR. The returned IAgentCtlRequest represents the
        /// queued play and can later be handed to Wait, Interrupt or Stop.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Play([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Animation);
        
        /// <summary>
        /// Type and Name are both required BSTRs. Only Queue is optional, so a call must supply the
        /// first two strings and may omit the third.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Get([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Type, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Queue);
        
        /// <summary>
        /// Stop returns nothing. Its only argument, Request, is an optional VARIANT, so it can be
        /// called with no arguments at all.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Stop([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Request);
        
        /// <summary>
        /// Unlike the Optional parameters, WaitForRequest is marshaled as an IDispatch pointer, not
        /// a VARIANT. The argument must therefore be an object the marshaler can expose as
        /// IDispatch, and null is sent as a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Wait([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object WaitForRequest);
        
        /// <summary>
        /// InterruptRequest uses the same IDispatch marshaling as Wait. The result is another
        /// request object rather than a status value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Interrupt([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object InterruptRequest);
        
        /// <summary>
        /// Text and Url are both optional VARIANTs, so either or both may be omitted. Each is boxed
        /// as object, so a string or any other VARIANT-compatible value can be passed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Speak([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Text, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Url);
        
        /// <summary>
        /// Both coordinates are shorts with the same narrowing rule as Left and Top. Unlike MoveTo,
        /// there is no optional argument here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest GestureAt([System.Runtime.InteropServices.In()] short x, [System.Runtime.InteropServices.In()] short y);
        
        /// <summary>
        /// The x and y values are required shorts. Speed is an optional VARIANT that is independent
        /// of the read-only Speed property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest MoveTo([System.Runtime.InteropServices.In()] short x, [System.Runtime.InteropServices.In()] short y, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Speed);
        
        /// <summary>
        /// Fast is an optional VARIANT, so Hide() with no arguments lets the COM server choose the
        /// default. Like the other queued calls, it returns a request object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Hide([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Fast);
        
        /// <summary>
        /// Show takes the same optional Fast argument as Hide and has the same return type. Only
        /// the DispIds differ, 20 here and 19 for Hide.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Show([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Fast);
        
        /// <summary>
        /// StopAll is void and takes only an optional VARIANT. When Types is omitted, Type.Missing
        /// is sent.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StopAll([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Types);
        
        /// <summary>
        /// MoveCause is a read-only short. Its meaning as a number is defined by the COM server,
        /// not by anything in this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        short MoveCause
        {
            [System.Runtime.InteropServices.DispIdAttribute(32)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// VisibilityCause is read-only, with the same short type and pattern as MoveCause.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        short VisibilityCause
        {
            [System.Runtime.InteropServices.DispIdAttribute(33)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// HasOtherClients is a read-only bool, marshaled as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        bool HasOtherClients
        {
            [System.Runtime.InteropServices.DispIdAttribute(34)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// SoundEffectsOn is a settable bool with the same VARIANT_BOOL marshaling as IdleOn.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        bool SoundEffectsOn
        {
            [System.Runtime.InteropServices.DispIdAttribute(35)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(35)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// ExtraData is read-only and returned as a BSTR string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        string ExtraData
        {
            [System.Runtime.InteropServices.DispIdAttribute(36)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The coordinates are shorts, so they are limited to -32768 to 32767. The bool result
        /// comes from the COM method's retval.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ShowPopupMenu([System.Runtime.InteropServices.In()] short x, [System.Runtime.InteropServices.In()] short y);
        
        /// <summary>
        /// The setter's parameter is marked In, so the value flows only to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        bool AutoPopupMenu
        {
            [System.Runtime.InteropServices.DispIdAttribute(38)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(38)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// HelpModeOn is a bool get/set property under DispId 39.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        bool HelpModeOn
        {
            [System.Runtime.InteropServices.DispIdAttribute(39)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(39)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// HelpContextID is a 32-bit int, unlike the 16-bit position and size properties, so no
        /// narrowing is needed for int values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        int HelpContextID
        {
            [System.Runtime.InteropServices.DispIdAttribute(40)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(40)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Active is a read-only short, fetched from the COM object on each access.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        short Active
        {
            [System.Runtime.InteropServices.DispIdAttribute(41)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The parameter shares the method's name, which C# allows. The bool argument and the bool
        /// result both cross as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Listen([System.Runtime.InteropServices.In()] bool Listen);
        
        /// <summary>
        /// LanguageID is an int get/set property. Its setter parameter is In only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        int LanguageID
        {
            [System.Runtime.InteropServices.DispIdAttribute(43)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(43)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// SRModeID is a BSTR get/set property, marshaled the same way as Name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        string SRModeID
        {
            [System.Runtime.InteropServices.DispIdAttribute(46)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(46)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// TTSModeID follows the same BSTR pattern as SRModeID, under DispId 47.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        string TTSModeID
        {
            [System.Runtime.InteropServices.DispIdAttribute(47)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(47)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// HelpFile is passed as text in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        string HelpFile
        {
            [System.Runtime.InteropServices.DispIdAttribute(48)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(48)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// GUID is returned as a BSTR string, not as System.Guid. No parsing happens here, so a
        /// caller that needs a Guid must convert the text itself.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        string GUID
        {
            [System.Runtime.InteropServices.DispIdAttribute(49)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// OriginalHeight is read-only, while Height can be set. Reading both lets a caller compare
        /// the current size with this value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        short OriginalHeight
        {
            [System.Runtime.InteropServices.DispIdAttribute(50)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// OriginalWidth is the read-only counterpart to the settable Width property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        short OriginalWidth
        {
            [System.Runtime.InteropServices.DispIdAttribute(51)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Unlike Speak, Text is a required BSTR rather than an optional VARIANT, so a string must
        /// always be supplied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Think([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// Version is a read-only string that comes back from the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        string Version
        {
            [System.Runtime.InteropServices.DispIdAttribute(53)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// AnimationNames returns another COM interface wrapped as IAgentCtlAnimationNames, in the
        /// same way as Balloon and Commands.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        AgentObjects.IAgentCtlAnimationNames AnimationNames
        {
            [System.Runtime.InteropServices.DispIdAttribute(54)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// SRStatus is a read-only int, and it is the last member in vtable order. A new member can
        /// only be appended after it if the COM type adds the matching slot there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        int SRStatus
        {
            [System.Runtime.InteropServices.DispIdAttribute(55)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
    }
}
