/*
 * Wraps a COM button-bar control for .NET and relays its events to managed delegates. Property and
 * method calls on ButtonBarClass go to the control through runtime-supplied extern bodies, each
 * tied to a dispatch ID. For events, __ButtonBar_EventProvider finds the control's connection
 * point on the first subscription. For every added handler it then creates one
 * __ButtonBar_SinkHelper, registers it with Advise and keeps it in a shared list with its cookie.
 * The control calls the sink's methods, and each sink forwards only the event whose delegate it
 * holds; removing the last sink unadvises it, releases the connection point and clears the list,
 * so the next subscription starts over.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Runtime.CompilerServices;
using System.Collections;
using System.Threading;
namespace CalviDex
{

	/// <summary>
	/// Implements the control's outgoing interface so the connection point can call into managed
	/// code; ClassInterfaceType.None means COM sees only the implemented interface, not a generated
	/// class interface.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __ButtonBar_SinkHelper:__ButtonBar
	{
		/// <summary>
		/// Target for ItemClick; each add method sets one of these seven delegate fields on a new
		/// sink and leaves the rest null, so that sink ignores every other event.
		/// </summary>
		public __ButtonBar_ItemClickEventHandler m_ItemClickDelegate;
		public __ButtonBar_GroupClickEventHandler m_GroupClickDelegate;
		public __ButtonBar_ClickEventHandler m_ClickDelegate;
		public __ButtonBar_DblClickEventHandler m_DblClickDelegate;
		public __ButtonBar_MouseDownEventHandler m_MouseDownDelegate;
		public __ButtonBar_MouseMoveEventHandler m_MouseMoveDelegate;
		public __ButtonBar_MouseUpEventHandler m_MouseUpDelegate;
		/// <summary>
		/// Cookie returned by Advise for this sink; the provider hands it back to Unadvise when the
		/// matching handler is removed, so it must stay unchanged after registration.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// Called by the control for an item click; with no delegate set, the call returns without
		/// effect.
		/// </summary>
		public void ItemClick(JSGroupItem item)
		{
			if (m_ItemClickDelegate != null)
			{
				m_ItemClickDelegate(item);
				return;
			}
		}
		/// <summary>
		/// Same forwarding pattern for group clicks: the clicked group object is handed to the
		/// delegate as received.
		/// </summary>
		public void GroupClick(JSButtonGroup group)
		{
			if (m_GroupClickDelegate != null)
			{
				m_GroupClickDelegate(group);
				return;
			}
		}
		/// <summary>
		/// Click and DblClick carry no arguments, so the sink just invokes the delegate when one is
		/// set.
		/// </summary>
		public void Click()
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate();
				return;
			}
		}
		public void DblClick()
		{
			if (m_DblClickDelegate != null)
			{
				m_DblClickDelegate();
				return;
			}
		}
		/// <summary>
		/// Mouse arguments are passed by reference straight through, so any value a handler writes
		/// into Button, Shift, X or Y is seen by the control when the call returns.
		/// </summary>
		public void MouseDown(ref short Button, ref short Shift, ref float X, ref float Y)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(ref Button, ref Shift, ref X, ref Y);
				return;
			}
		}
		/// <summary>
		/// Same by-reference forwarding as MouseDown, for pointer movement.
		/// </summary>
		public void MouseMove(ref short Button, ref short Shift, ref float X, ref float Y)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(ref Button, ref Shift, ref X, ref Y);
				return;
			}
		}
		/// <summary>
		/// Same by-reference forwarding, for button release.
		/// </summary>
		public void MouseUp(ref short Button, ref short Shift, ref float X, ref float Y)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(ref Button, ref Shift, ref X, ref Y);
				return;
			}
		}
		/// <summary>
		/// Internal, and within this file only the provider creates sinks; every sink starts with
		/// cookie zero and no delegate, and the provider fills in one delegate right after Advise.
		/// </summary>
		internal __ButtonBar_SinkHelper()
			: base()
		{
			m_dwCookie = 0;
			m_ItemClickDelegate = null;
			m_GroupClickDelegate = null;
			m_ClickDelegate = null;
			m_DblClickDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseMoveDelegate = null;
			m_MouseUpDelegate = null;


			return;
		}
	}
	/// <summary>
	/// Manages subscriptions to the control's events: it holds the control's connection point
	/// container, looks up the connection point lazily and keeps one sink per added handler. All
	/// add and remove methods lock on this instance, so list changes and Advise/Unadvise calls do
	/// not interleave.
	/// </summary>
	internal sealed class __ButtonBar_EventProvider:__ButtonBar_Event, IDisposable
	{
		/// <summary>
		/// Set once by the constructor from the control object; Init needs it to look up the
		/// connection point.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Sinks currently registered, for all seven events, in the order they were added; null
		/// before the first add and again after the last sink is removed.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null until the first add and after the last remove; add methods test it to decide
		/// whether to run Init.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;
		/// <summary>
		/// Looks up the connection point for the outgoing interface identified by pSource and
		/// starts a fresh sink list; called only from add methods, under the lock, while
		/// m_ConnectionPoint is null.
		/// </summary>
		private void Init()
		{
			IConnectionPoint pCP = null;
			// Identifier of the outgoing interface whose connection point is requested; it has to
			// name the interface the sink implements, or the control cannot call the sink.
			Guid pSource = new Guid(0xE5B0E882, 0x65F0, 0x11D2, 0xAC, 0xBA, 0x0, 0x80, 0xAD, 0xA8, 0x55, 0x44);

			// A failing HRESULT surfaces as an exception here, leaving m_ConnectionPoint null and
			// the list unset, so the next add tries the lookup again.
			m_ConnectionPointContainer.FindConnectionPoint(ref pSource, out pCP);
			m_ConnectionPoint =pCP;
			// The list is replaced on every Init; because Init runs only while m_ConnectionPoint
			// is null, and remove nulls that field together with the list, no live sinks are
			// dropped here.
			m_aEventSinkHelpers = new ArrayList();
			return;
		}
		/// <summary>
		/// Subscribes one ItemClick handler: every call creates and advises a separate sink, even
		/// for a handler already added, so adding the same delegate twice makes it run twice per
		/// click.
		/// </summary>
		public void add_ItemClick(__ButtonBar_ItemClickEventHandler CalviDex_ItemClickEvent)
		{
			// The monitor on this instance guards the lazy Init and the list; the finally block
			// releases it even if Advise throws.
			Monitor.Enter(this);
			try
			{
				// First subscription, or the first one after every handler was removed: connect to
				// the control's connection point before advising.
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				// Advise hands the sink to the control; if it throws, the sink never gets its
				// delegate or a list entry, so nothing needs undoing.
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				// Until this assignment the sink's ItemClick method does nothing, so an event
				// arriving between Advise and here is ignored.
				pSink.m_ItemClickDelegate = CalviDex_ItemClickEvent;
				// The list entry keeps a managed reference to the sink and lets remove find its
				// cookie later.
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Unsubscribes the first sink whose ItemClick delegate equals the given one; later
		/// duplicates stay, and an unknown delegate or an empty provider leaves everything as is.
		/// </summary>
		public void remove_ItemClick(__ButtonBar_ItemClickEventHandler CalviDex_ItemClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				// Null before any add and after the last removal, in which case there is nothing
				// to remove.
				if (m_aEventSinkHelpers != null)
				{
					// iMax is the count before any removal; the loop ends right after a match, so
					// removing an entry never shifts an index that is still read.
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							// Delegate equality compares target and method, so a new delegate
							// built from the same instance method still matches; sinks for other
							// events have this field null and are skipped.
							if (pSink.m_ItemClickDelegate != null && (pSink.m_ItemClickDelegate.Equals(CalviDex_ItemClickEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								// Unadvise uses the cookie stored at add time to detach exactly
								// this sink from the control.
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								// iMax counts the sink just removed, so iMax of 1 means the list
								// is now empty; with two sinks, iMax is 2 and the connection point
								// is kept for the remaining one.
								if (iMax <= 1)
								{
									// Releases the runtime wrapper's reference to the connection
									// point; nulling both fields makes the next add run Init
									// again.
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes a GroupClick handler through the same steps as add_ItemClick: lazy Init, one
		/// new sink, Advise, then cookie, delegate and list entry.
		/// </summary>
		public void add_GroupClick(__ButtonBar_GroupClickEventHandler CalviDex_GroupClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				// Only m_GroupClickDelegate is set, so this sink reacts to group clicks alone even
				// though the control delivers every event to it.
				pSink.m_GroupClickDelegate = CalviDex_GroupClickEvent;
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Removes one GroupClick subscription, matching on m_GroupClickDelegate only, so a sink
		/// created for another event is never taken here even if it holds an equal delegate.
		/// </summary>
		public void remove_GroupClick(__ButtonBar_GroupClickEventHandler CalviDex_GroupClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							if (pSink.m_GroupClickDelegate != null && (pSink.m_GroupClickDelegate.Equals(CalviDex_GroupClickEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								// When this was the only sink left, whatever event it served, the
								// connection point is released and has to be found again by the
								// next add.
								if (iMax <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes a parameterless Click handler; each call advises its own sink, so n added
		/// handlers mean n sinks notified per click.
		/// </summary>
		public void add_Click(__ButtonBar_ClickEventHandler CalviDex_ClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				pSink.m_ClickDelegate = CalviDex_ClickEvent;
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Removes the first matching Click sink; sinks of other events in the same shared list are
		/// stepped over because their Click field is null.
		/// </summary>
		public void remove_Click(__ButtonBar_ClickEventHandler CalviDex_ClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							if (pSink.m_ClickDelegate != null && (pSink.m_ClickDelegate.Equals(CalviDex_ClickEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								// The shared list mixes sinks for all seven events, so this
								// last-sink branch runs only when no handler for any event
								// remains.
								if (iMax <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same subscription steps for double clicks; the sink's DblClick call reaches this
		/// delegate, while its Click call finds no delegate and returns.
		/// </summary>
		public void add_DblClick(__ButtonBar_DblClickEventHandler CalviDex_DblClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				pSink.m_DblClickDelegate = CalviDex_DblClickEvent;
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Removes the first sink whose DblClick delegate equals the argument; at most one sink is
		/// removed per call.
		/// </summary>
		public void remove_DblClick(__ButtonBar_DblClickEventHandler CalviDex_DblClickEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							if (pSink.m_DblClickDelegate != null && (pSink.m_DblClickDelegate.Equals(CalviDex_DblClickEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								// Detaches the sink from the control using its stored cookie
								// before deciding whether the connection point itself can go.
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								if (iMax <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes a MouseDown handler; the delegate later receives the button, shift state and
		/// coordinates by reference through the sink.
		/// </summary>
		public void add_MouseDown(__ButtonBar_MouseDownEventHandler CalviDex_MouseDownEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				pSink.m_MouseDownDelegate = CalviDex_MouseDownEvent;
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Removes one MouseDown subscription in the same way as the other remove methods.
		/// </summary>
		public void remove_MouseDown(__ButtonBar_MouseDownEventHandler CalviDex_MouseDownEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							// A sink made for another event has m_MouseDownDelegate null, so the
							// null test short-circuits before Equals.
							if (pSink.m_MouseDownDelegate != null && (pSink.m_MouseDownDelegate.Equals(CalviDex_MouseDownEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								// In practice this tests iMax == 1, since the loop body never runs
								// when the list is empty.
								if (iMax <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes a MouseMove handler; every pointer move the control reports is delivered once
		/// to each sink advised here.
		/// </summary>
		public void add_MouseMove(__ButtonBar_MouseMoveEventHandler CalviDex_MouseMoveEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				pSink.m_MouseMoveDelegate = CalviDex_MouseMoveEvent;
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Removes one MouseMove subscription; calling it for a handler never added does nothing.
		/// </summary>
		public void remove_MouseMove(__ButtonBar_MouseMoveEventHandler CalviDex_MouseMoveEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							if (pSink.m_MouseMoveDelegate != null && (pSink.m_MouseMoveDelegate.Equals(CalviDex_MouseMoveEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								// Last-sink case: afterwards the provider keeps neither a
								// connection point nor a sink list until the next add.
								if (iMax <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes a MouseUp handler using the same lazy-connect, advise and record sequence.
		/// </summary>
		public void add_MouseUp(__ButtonBar_MouseUpEventHandler CalviDex_MouseUpEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
					Init();

				__ButtonBar_SinkHelper pSink = new __ButtonBar_SinkHelper();
				int dwCookie = 0;
				m_ConnectionPoint.Advise(pSink, out dwCookie);
				pSink.m_dwCookie = dwCookie;
				// The delegate is stored only after Advise succeeds, so a failed Advise leaves no
				// half-registered entry in the list.
				pSink.m_MouseUpDelegate = CalviDex_MouseUpEvent;
				m_aEventSinkHelpers.Add(pSink);
			}
			finally
			{
				Monitor.Exit(this);
			}
			return;
		}

		/// <summary>
		/// Removes one MouseUp subscription; the loop stops at the first match.
		/// </summary>
		public void remove_MouseUp(__ButtonBar_MouseUpEventHandler CalviDex_MouseUpEvent)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int iMax = m_aEventSinkHelpers.Count;
					int i = 0;
					if (0 < iMax)
					{
						do
						{
							__ButtonBar_SinkHelper pSink = (__ButtonBar_SinkHelper)m_aEventSinkHelpers[i];
							// Equals returns false for a null argument, so removing a null handler
							// matches nothing.
							if (pSink.m_MouseUpDelegate != null && (pSink.m_MouseUpDelegate.Equals(CalviDex_MouseUpEvent)))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
								if (iMax <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;

									break;
								}
								else
									break;
							}
							++i;
						}
						while (i < iMax);
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// The container object has to implement IConnectionPointContainer, or the cast throws
		/// InvalidCastException; no connection is made here, that waits for the first add.
		/// </summary>
		public __ButtonBar_EventProvider(Object container)
			: base()
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)container;
			return;
		}
		/// <summary>
		/// Only suppresses finalization; it neither unadvises sinks nor releases the connection
		/// point, so detaching from the control happens only through the remove methods.
		/// </summary>
		public void Dispose()
		{
			System.GC.SuppressFinalize(this);
			return;
		}
	}

	/// <summary>
	/// Managed view of the control's coclass: ComImport plus the Guid makes new ButtonBarClass()
	/// create the COM object, ComSourceInterfaces names __ButtonBar as its event interface, and the
	/// type library flags mark it as a licensed control.
	/// </summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("CalviDex.__ButtonBar\x0\x0"), Guid("E5B0E87E-65F0-11D2-ACBA-0080ADA85544")]
	public class ButtonBarClass : _ButtonBar, ButtonBar, __ButtonBar_Event, IObjectSafetyTLB.IObjectSafety
	{
		#region OLE Automation and Object Safety Members

		/// <summary>
		/// -552 is the standard dispatch ID for showing a control's about box; like every extern
		/// member here, the body is supplied by the runtime and the call goes to the COM object.
		/// </summary>
		[DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void AboutBox();

		/// <summary>
		/// Returns the group at the given point as a COM interface; the dispatch IDs on this class
		/// have to equal those on _ButtonBar for the same members.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6003001C)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern JSButtonGroup GroupFromPos([In] float X, [In] float Y);


		/// <summary>
		/// Companion to GroupFromPos for items; both take float coordinates, the same type as the
		/// mouse event arguments.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6003001D)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern JSGroupItem ItemFromPos([In] float X, [In] float Y);


		/// <summary>
		/// Takes no arguments and returns nothing; any redraw happens inside the control.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030022)]
		public virtual extern void Refresh();

		/// <summary>
		/// Returns a jsbbHitTestConstants value describing the point rather than an object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030061)]
		public virtual extern jsbbHitTestConstants HitTest([In] float X, [In] float Y);

		/// <summary>
		/// Colors are exchanged as unsigned 32-bit values with no conversion to a managed color
		/// type.
		/// </summary>
		[DispId(0x68030012)]
		public virtual extern uint ForeColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030012)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030012)] set; }

		[DispId(0x68030011)]
		public virtual extern uint ForeColorHeader { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030011)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030011)] set; }

		/// <summary>
		/// Read-only: no setter is declared, and the handle comes back as a 32-bit int.
		/// </summary>
		[DispId(0x68030010)]
		public virtual extern int hWnd { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030010)] get; }

		/// <summary>
		/// No setter: the icon collection itself cannot be replaced, only changed through the
		/// object returned here.
		/// </summary>
		[DispId(0x6803000F)]
		public virtual extern JSImages LargeIcons { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000F)] get; }

		/// <summary>
		/// Fonts travel in both directions as stdole.StdFont COM interfaces.
		/// </summary>
		[DispId(0x6803000E)]
		public virtual extern stdole.StdFont GroupsFont { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000E)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000E)] set; }

		/// <summary>
		/// Read-only; groups are changed through the returned collection rather than by assigning a
		/// new one.
		/// </summary>
		[DispId(0x6803000D)]
		public virtual extern JSButtonGroups ButtonGroups { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000D)] get; }

		[DispId(0x6803000C)]
		public virtual extern JSImages SmallIcons { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000C)] get; }

		[DispId(0x6803000B)]
		public virtual extern stdole.StdFont Font { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000B)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000B)] set; }

		[DispId(0x6803000A)]
		public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000A)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000A)] set; }

		[DispId(0x68030009)]
		public virtual extern uint BackColorHeader { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030009)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030009)] set; }

		/// <summary>
		/// BorderStyle and ButtonStyle use the control's own enumeration types, which cross the COM
		/// boundary as integers.
		/// </summary>
		[DispId(0x68030008)]
		public virtual extern jsbbBorderStyleConstants BorderStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030008)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030008)] set; }

		[DispId(0x68030007)]
		public virtual extern jsbbButtonStyleConstants ButtonStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030007)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030007)] set; }

		[DispId(0x68030006)]
		public virtual extern bool ButtonGroupStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030006)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030006)] set; }

		/// <summary>
		/// Uses the VB runtime's pointer enumeration as its type, readable and writable.
		/// </summary>
		[DispId(0x68030005)]
		public virtual extern VBRUN.MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030005)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030005)] set; }

		[DispId(0x68030004)]
		public virtual extern stdole.StdPicture MouseIcon { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030004)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030004)] set; }

		/// <summary>
		/// SelectedGroup and SelectedItem can be both read and assigned, each passing the object as
		/// a COM interface.
		/// </summary>
		[DispId(0x68030003)]
		public virtual extern JSButtonGroup SelectedGroup { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030003)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030003)] set; }

		[DispId(0x68030002)]
		public virtual extern JSGroupItem SelectedItem { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030002)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030002)] set; }

		/// <summary>
		/// Mask colors, one per icon size, also as unsigned values.
		/// </summary>
		[DispId(0x68030001)]
		public virtual extern uint MaskColorLarge { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030001)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030001)] set; }

		[DispId(0x68030000)]
		public virtual extern uint MaskColorSmall { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030000)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030000)] set; }

		/// <summary>
		/// -514 is the standard dispatch ID for a control's Enabled property.
		/// </summary>
		[DispId(-514)]
		public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-514)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-514)] set; }

		/// <summary>
		/// Event accessors for __ButtonBar_Event, an add/remove pair for each of the seven events;
		/// their bodies come from the runtime like the other extern members.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_ItemClick(__ButtonBar_ItemClickEventHandler CalviDex_ItemClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_ItemClick(__ButtonBar_ItemClickEventHandler CalviDex_ItemClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_GroupClick(__ButtonBar_GroupClickEventHandler CalviDex_GroupClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_GroupClick(__ButtonBar_GroupClickEventHandler CalviDex_GroupClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_Click(__ButtonBar_ClickEventHandler CalviDex_ClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_Click(__ButtonBar_ClickEventHandler CalviDex_ClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_DblClick(__ButtonBar_DblClickEventHandler CalviDex_DblClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_DblClick(__ButtonBar_DblClickEventHandler CalviDex_DblClickEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_MouseDown(__ButtonBar_MouseDownEventHandler CalviDex_MouseDownEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_MouseDown(__ButtonBar_MouseDownEventHandler CalviDex_MouseDownEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_MouseMove(__ButtonBar_MouseMoveEventHandler CalviDex_MouseMoveEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_MouseMove(__ButtonBar_MouseMoveEventHandler CalviDex_MouseMoveEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void add_MouseUp(__ButtonBar_MouseUpEventHandler CalviDex_MouseUpEvent);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void remove_MouseUp(__ButtonBar_MouseUpEventHandler CalviDex_MouseUpEvent);


		/// <summary>
		/// Object-safety query; the interface ID and option values travel as Int32, with the
		/// supported and enabled options passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void GetInterfaceSafetyOptions([In] Int32 riid, [In] ref Int32 pdwSupportedOptions, [In] ref Int32 pdwEnabledOptions);

		/// <summary>
		/// Object-safety setter; the option mask and enabled flags are passed by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void SetInterfaceSafetyOptions([In] Int32 riid, [In] Int32 dwOptionsSetMask, [In] Int32 dwEnabledOptions);


		#endregion


	}

	/// <summary>
	/// Dual dispatch interface of the control; ButtonBarClass implements it, and each member's
	/// dispatch ID has to stay identical to the class's matching member or late-bound calls reach a
	/// different member.
	/// </summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("E5B0E87D-65F0-11D2-ACBA-0080ADA85544")]
	public interface _ButtonBar
	{
		#region OLE Automation and Object Safety Members

		/// <summary>
		/// For a dual ComImport interface the declaration order fixes the vtable slots, so members
		/// here must not be reordered or inserted.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-552)]
		void AboutBox();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6003001C)]
		[return: MarshalAs(UnmanagedType.Interface)]
		JSButtonGroup GroupFromPos([In] float X, [In] float Y);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6003001D)]
		[return: MarshalAs(UnmanagedType.Interface)]
		JSGroupItem ItemFromPos([In] float X, [In] float Y);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030022)]
		void Refresh();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030061)]
		jsbbHitTestConstants HitTest([In] float X, [In] float Y);

		/// <summary>
		/// Same dispatch ID as ButtonBarClass.ForeColor; the getter and setter share it as one
		/// property.
		/// </summary>
		[DispId(0x68030012)]
		uint ForeColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030012)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030012)] set; }

		[DispId(0x68030011)]
		uint ForeColorHeader { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030011)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030011)] set; }

		/// <summary>
		/// Read-only handle property, with the same dispatch ID as in the class.
		/// </summary>
		[DispId(0x68030010)]
		int hWnd { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030010)] get; }

		[DispId(0x6803000F)]
		JSImages LargeIcons { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000F)] get; }

		[DispId(0x6803000E)]
		stdole.StdFont GroupsFont { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000E)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000E)] set; }

		[DispId(0x6803000D)]
		JSButtonGroups ButtonGroups { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000D)] get; }

		[DispId(0x6803000C)]
		JSImages SmallIcons { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000C)] get; }

		[DispId(0x6803000B)]
		stdole.StdFont Font { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000B)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000B)] set; }

		[DispId(0x6803000A)]
		uint BackColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000A)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6803000A)] set; }

		[DispId(0x68030009)]
		uint BackColorHeader { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030009)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030009)] set; }

		[DispId(0x68030008)]
		jsbbBorderStyleConstants BorderStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030008)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030008)] set; }

		[DispId(0x68030007)]
		jsbbButtonStyleConstants ButtonStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030007)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030007)] set; }

		[DispId(0x68030006)]
		bool ButtonGroupStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030006)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030006)] set; }

		[DispId(0x68030005)]
		VBRUN.MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030005)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030005)] set; }

		[DispId(0x68030004)]
		stdole.StdPicture MouseIcon { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030004)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030004)] set; }

		[DispId(0x68030003)]
		JSButtonGroup SelectedGroup { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030003)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030003)] set; }

		[DispId(0x68030002)]
		JSGroupItem SelectedItem { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030002)] get; [param: In, MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030002)] set; }

		[DispId(0x68030001)]
		uint MaskColorLarge { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030001)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030001)] set; }

		[DispId(0x68030000)]
		uint MaskColorSmall { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030000)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030000)] set; }

		/// <summary>
		/// Enabled uses the standard -514 ID here too.
		/// </summary>
		[DispId(-514)]
		bool Enabled { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-514)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-514)] set; }


		#endregion


	}

	/// <summary>
	/// Collection interface for button groups; deriving from IEnumerable lets foreach run over it
	/// through the marshaled GetEnumerator.
	/// </summary>
	[ComImport, Guid("E5B0E86C-65F0-11D2-ACBA-0080ADA85544"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface _JSButtonGroups:IEnumerable
	{
		#region OLE Automation and Object Safety Members

		/// <summary>
		/// Index, Key and Caption are optional and passed by reference, so a caller may omit any of
		/// them and the control may write values back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030002)]
		[return: MarshalAs(UnmanagedType.Interface)]
		JSButtonGroup Add([In, Out, Optional] ref short Index, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Key, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Caption);
		/// <summary>
		/// Dispatch ID -4 is the standard enumerator member; the custom marshaler wraps the
		/// control's IEnumVARIANT as an IEnumerator, and new hides IEnumerable.GetEnumerator with
		/// this one.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();
		/// <summary>
		/// Index is a VARIANT passed by reference, so any type the control accepts can be given,
		/// and the control may write back into it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030006)]
		void Remove([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Index);
		#endregion


	}


	/// <summary>
	/// Creatable coclass for the group collection; its members forward to the COM object by
	/// dispatch ID like those of ButtonBarClass.
	/// </summary>
	[ComImport, Guid("E5B0E86D-65F0-11D2-ACBA-0080ADA85544"), ClassInterface(ClassInterfaceType.None)]
	public class JSButtonGroupsClass : _JSButtonGroups, JSButtonGroups, IEnumerable
	{
		#region OLE Automation and Object Safety Members

		/// <summary>
		/// Returns the new group as an interface; the three optional by-reference arguments can
		/// come back changed from the control.
		/// </summary>
		[DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern JSButtonGroup Add([In, Out, Optional] ref short Index, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Key, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Caption);


		/// <summary>
		/// Same enumerator bridge as on _JSButtonGroups, making this class usable in foreach.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030006)]
		public virtual extern void Remove([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Index);


		#endregion


	}

	/// <summary>
	/// Item collection coclass, implementing _JSGroupItems and JSGroupItems.
	/// </summary>
	[ComImport, Guid("E5B0E86B-65F0-11D2-ACBA-0080ADA85544"), ClassInterface(ClassInterfaceType.None)]
	public class JSGroupItemsClass : _JSGroupItems, JSGroupItems, IEnumerable
	{
		#region OLE Automation and Object Safety Members

		/// <summary>
		/// LargeIcon and SmallIcon are VARIANTs, so either can be given as any type the control
		/// accepts; all five arguments are optional and passed by reference.
		/// </summary>
		[DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern JSGroupItem Add([In, Out, Optional] ref short Index, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Key, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Caption, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object LargeIcon, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object SmallIcon);

		/// <summary>
		/// Takes no arguments; emptying the collection happens inside the control.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x60030006)]
		public virtual extern void Clear();


		[TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();

		/// <summary>
		/// Takes its index as a by-reference VARIANT, matching the group collection's Remove.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6003000B)]
		public virtual extern void Remove([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Index);


		#endregion


	}

	/// <summary>
	/// Image collection coclass implementing JSImages, the type returned by LargeIcons and
	/// SmallIcons.
	/// </summary>
	[ComImport, Guid("E5B0E879-65F0-11D2-ACBA-0080ADA85544"), ClassInterface(ClassInterfaceType.None)]
	public class JSImagesClass : _JSImages, JSImages, IEnumerable
	{
		#region OLE Automation and Object Safety Members

		/// <summary>
		/// Picture is required, unlike Index and Key, and passes by reference as a StdPicture
		/// interface.
		/// </summary>
		[DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern JSImage Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture Picture, [In, Out, Optional] ref short Index, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string Key);

		/// <summary>
		/// Unlike the other two collections, Remove here takes its VARIANT index by value, so
		/// nothing is written back to the caller.
		/// </summary>
		[DispId(0x6003000B), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);


		/// <summary>
		/// Enumerator bridge again: the control's IEnumVARIANT becomes an IEnumerator for foreach.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();

		/// <summary>
		/// Clears the image collection under its own dispatch ID, different from the item
		/// collection's Clear.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x6003000F)]
		public virtual extern void Clear();


		#endregion


	}
}
