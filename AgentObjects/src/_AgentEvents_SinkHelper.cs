/*
 * Receives Agent event callbacks through the _AgentEvents interface and relays each one to a
 * matching public delegate field. Code in the same assembly creates the sink and assigns the
 * delegates it wants. Each interface method then checks its own field and, when one is set,
 * invokes it with the same arguments in the same order. Events with no assigned delegate are
 * dropped without error, so wiring one event does not require wiring the others.
 */
using System.Runtime.InteropServices;

namespace AgentObjects
{
	/// <summary>
	/// ClassInterfaceType.None stops the runtime from generating a class interface, so COM sees the
	/// object only through the interfaces it implements. FHidden marks the type as hidden in
	/// type-library browsers.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _AgentEvents_SinkHelper : _AgentEvents
    {
        /// <summary>
        /// Starts at 0 and is never read or changed by this class itself; its value is whatever
        /// outside code stores here.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// There is one field per interface event, each starting null. Assigning a field replaces
        /// any earlier handler, while += combines handlers into a multicast delegate that runs
        /// every target in order.
        /// </summary>
        public _AgentEvents_ActivateInputEventHandler		m_ActivateInputDelegate = null;
		public _AgentEvents_DeactivateInputEventHandler		m_DeactivateInputDelegate = null;
		public _AgentEvents_ClickEventHandler				m_ClickDelegate = null;
		public _AgentEvents_DblClickEventHandler			m_DblClickDelegate = null;
		public _AgentEvents_DragStartEventHandler			m_DragStartDelegate = null;
		public _AgentEvents_DragCompleteEventHandler		m_DragCompleteDelegate = null;
		public _AgentEvents_ShowEventHandler				m_ShowDelegate = null;
		public _AgentEvents_HideEventHandler				m_HideDelegate = null;
		public _AgentEvents_RequestStartEventHandler		m_RequestStartDelegate = null;
		public _AgentEvents_RequestCompleteEventHandler		m_RequestCompleteDelegate = null;
		public _AgentEvents_RestartEventHandler				m_RestartDelegate = null;
		public _AgentEvents_ShutdownEventHandler			m_ShutdownDelegate = null;
		public _AgentEvents_BookmarkEventHandler			m_BookmarkDelegate = null;
		public _AgentEvents_CommandEventHandler				m_CommandDelegate = null;
		public _AgentEvents_IdleStartEventHandler			m_IdleStartDelegate = null;
		public _AgentEvents_IdleCompleteEventHandler		m_IdleCompleteDelegate = null;
		public _AgentEvents_MoveEventHandler				m_MoveDelegate = null;
		public _AgentEvents_SizeEventHandler				m_SizeDelegate = null;
		public _AgentEvents_BalloonShowEventHandler			m_BalloonShowDelegate = null;
		public _AgentEvents_BalloonHideEventHandler			m_BalloonHideDelegate = null;
		public _AgentEvents_HelpCompleteEventHandler		m_HelpCompleteDelegate = null;
		public _AgentEvents_ListenStartEventHandler			m_ListenStartDelegate = null;
		public _AgentEvents_ListenCompleteEventHandler		m_ListenCompleteDelegate = null;
		public _AgentEvents_DefaultCharacterChangeEventHandler	m_DefaultCharacterChangeDelegate = null;
		public _AgentEvents_AgentPropertyChangeEventHandler		m_AgentPropertyChangeDelegate = null;
		public _AgentEvents_ActiveClientChangeEventHandler		m_ActiveClientChangeDelegate = null;

		/// <summary>
		/// Every method below follows this pattern: forward the call only if a delegate is set,
		/// otherwise return, so a callback for an unwired event does nothing.
		/// </summary>
		public void ActivateInput(string a)
		{
			if (m_ActivateInputDelegate != null)
				m_ActivateInputDelegate(a);
		}

		public void DeactivateInput(string a)
		{
			if( m_DeactivateInputDelegate != null )
				m_DeactivateInputDelegate(a);
		}


		/// <summary>
		/// The four shorts pass through untouched, with no conversion or range check, so handlers
		/// see exactly what the caller sent. DblClick, DragStart and DragComplete behave the same
		/// way.
		/// </summary>
		public void Click(string a, short b, short c, short d, short e)
		{
			if( m_ClickDelegate != null )
				m_ClickDelegate(a, b, c, d, e);
		}

		public void DblClick(string a, short b, short c, short d, short e)
		{
			if( m_DblClickDelegate != null )
				m_DblClickDelegate(a, b, c, d, e);
		}


		public void DragStart(string a, short b, short c, short d, short e)
		{
			if( m_DragStartDelegate != null )
				m_DragStartDelegate(a, b, c, d, e);
		}

		public void DragComplete(string a, short b, short c, short d, short e)
		{
			if( m_DragCompleteDelegate != null )
				m_DragCompleteDelegate(a, b, c, d, e);
		}


		public void Show(string a, short b)
		{		
			if( m_ShowDelegate != null )
				m_ShowDelegate(a, b);
		}

		public void Hide(string a, short b)
		{
			if( m_HideDelegate != null )
				m_HideDelegate(a, b);
		}


		/// <summary>
		/// The argument arrives as object and is forwarded without a cast, which leaves any type
		/// check to the handler.
		/// </summary>
		public void RequestStart(object a)
		{
			if( m_RequestStartDelegate != null )
				m_RequestStartDelegate(a);
		}

		public void RequestComplete(object a)
		{
			if( m_RequestCompleteDelegate != null )
				m_RequestCompleteDelegate(a);
		}

		/// <summary>
		/// These events carry no data; the handler learns only that the event fired.
		/// </summary>
		public void Restart()
		{
			if( m_RestartDelegate != null )
				m_RestartDelegate();
		}

		public void Shutdown()
		{
			if( m_ShutdownDelegate != null )
				m_ShutdownDelegate();
		}


		/// <summary>
		/// This is the only event that carries an int, and the value is relayed as is.
		/// </summary>
		public void Bookmark(int  a)
		{
			if( m_BookmarkDelegate != null )
				m_BookmarkDelegate(a);
		}


		public void Command(object a)
		{
			if( m_CommandDelegate != null )
				m_CommandDelegate(a);
		}


		public void IdleStart(string  a)
		{
			if( m_IdleStartDelegate != null )
				m_IdleStartDelegate(a);
		}

		public void IdleComplete(string  a)
		{
			if( m_IdleCompleteDelegate != null )
				m_IdleCompleteDelegate(a);
		}


		/// <summary>
		/// After the string, Move forwards three shorts and Size forwards two, matching their
		/// delegate types.
		/// </summary>
		public void Move(string  a, short b, short c, short d)
		{
			if( m_MoveDelegate != null )
				m_MoveDelegate(a, b, c, d);
		}

		public void Size(string  a, short b, short c)
		{
			if( m_SizeDelegate != null )
				m_SizeDelegate(a, b, c);
		}


		public void BalloonShow(string  a)
		{
			if( m_BalloonShowDelegate != null )
				m_BalloonShowDelegate(a);
		}

		public void BalloonHide(string  a)
		{
			if( m_BalloonHideDelegate != null )
				m_BalloonHideDelegate(a);
		}


		/// <summary>
		/// This is the only event that carries two strings; the order a, b, c is kept.
		/// </summary>
		public void HelpComplete(string  a, string  b, short c)
		{
			if( m_HelpCompleteDelegate != null )
				m_HelpCompleteDelegate(a, b, c);
		}


		public void ListenStart(string  a)
		{
			if( m_ListenStartDelegate != null )
				m_ListenStartDelegate(a);
		}

		public void ListenComplete(string  a, short b)
		{
			if( m_ListenCompleteDelegate != null )
				m_ListenCompleteDelegate(a, b);
		}


		public void DefaultCharacterChange(string  a)
		{
			if( m_DefaultCharacterChangeDelegate != null )
				m_DefaultCharacterChangeDelegate(a);
		}

		public void AgentPropertyChange()
		{
			if( m_AgentPropertyChangeDelegate != null )
				m_AgentPropertyChangeDelegate();
		}

		/// <summary>
		/// A bool travels with the string here, and no other event carries one.
		/// </summary>
		public void ActiveClientChange( string  a, bool b)
		{
			if( m_ActiveClientChangeDelegate != null )
				m_ActiveClientChangeDelegate(a, b);
		}

		/// <summary>
		/// The constructor is internal, so only this assembly can create a sink, but any code
		/// holding an instance can still assign its public delegate fields.
		/// </summary>
		internal _AgentEvents_SinkHelper()
		{
		}

	}
}
