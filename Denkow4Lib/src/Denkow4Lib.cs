/*
 * Declares managed COM wrappers for a control and its message and bitmap objects, and turns the
 * control's outgoing DispStateChanged notification into a .NET event. The extern classes and
 * dispatch interfaces run no managed code; each member call goes to the COM object under its
 * DispId. Subscribing through _DDenkow4Events_Event goes to _DDenkow4Events_EventProvider. On the
 * first subscription it finds the control's connection point, then advises one
 * _DDenkow4Events_SinkHelper per handler and keeps the helpers in a list so each can be unadvised
 * later. Add, remove and teardown all lock on the provider, and Dispose unadvises whatever sinks
 * remain and releases the connection point.
 */
namespace Denkow4Lib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security.Permissions;
    using System.Threading;


    /// <summary>
    /// Sink object handed to IConnectionPoint.Advise: the control calls DispStateChanged on it, and
    /// it forwards that call to the single delegate it holds. ClassInterface None means COM sees
    /// only the event interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DDenkow4Events_SinkHelper : _DDenkow4Events
    {
        /// <summary>
        /// Handler this sink forwards to; the provider's add accessor sets it after Advise returns,
        /// and the remove accessor compares it with the delegate being removed.
        /// </summary>
        public _DDenkow4Events_DispStateChangedEventHandler m_DispStateChangedDelegate;
        /// <summary>
        /// Cookie returned by Advise, kept so Unadvise can detach exactly this sink and no other.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly (the provider) creates sinks; both fields start
        /// empty and the add accessor fills them.
        /// </summary>
        internal _DDenkow4Events_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_DispStateChangedDelegate = null;
        }

        public void DispStateChanged()
        {
            // A callback arriving after Advise but before the provider has stored the delegate
            // finds null here and is dropped rather than throwing.
            if (this.m_DispStateChangedDelegate != null)
            {
                this.m_DispStateChangedDelegate();
            }
        }
    }

    internal sealed partial class _DDenkow4Events_EventProvider : _DDenkow4Events_Event, IDisposable
    {
        /// <summary>
        /// Set by the constructor and used only by Init to look up the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink per subscribed handler, in subscription order; null before Init and again after
        /// the last handler is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means either never initialized or released after the last removal; either way the
        /// next add runs Init again.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Runs under the lock from the add accessor whenever the connection point is null. Because
        /// it always creates a new list, a re-subscription after the last removal starts clean.
        /// ComTypes declares FindConnectionPoint without PreserveSig, so a failing HRESULT throws
        /// here, before any sink exists.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point;
            // The Guid(byte[]) constructor requires exactly 16 bytes; they identify the event
            // interface whose connection point is requested.
            Guid guid = new Guid(new byte[] { 90, 47, 64, 212, 42, 124, 210, 72, 139, 171, 44, 230, 156, 183, 2, 179 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out point);
            this.m_ConnectionPoint = point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public event _DDenkow4Events_DispStateChangedEventHandler DispStateChanged
        {
            add
            {
                // Locking on the provider itself keeps add, remove and Finalize from interleaving
                // their edits of the list and the connection point.
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    _DDenkow4Events_SinkHelper sinkObject = new _DDenkow4Events_SinkHelper();
                    int cookie = 0;
                    // Advise runs before the helper is stored, so if it throws, the helper is
                    // discarded and the list stays as it was.
                    this.m_ConnectionPoint.Advise(sinkObject, out cookie);
                    sinkObject.m_dwCookie = cookie;
                    sinkObject.m_DispStateChangedDelegate = value;
                    // Adding the same delegate twice creates two sinks, so the handler runs twice
                    // per notification until it is removed twice.
                    this.m_aEventSinkHelpers.Add(sinkObject);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    // A null list means nothing is subscribed (never initialized, or the last
                    // handler was removed), so removal does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        // Only the first helper whose delegate matches is removed, undoing one
                        // add; a delegate not in the list leaves everything unchanged.
                        for (int i = 0; i < count; i++)
                        {
                            _DDenkow4Events_SinkHelper helper = (_DDenkow4Events_SinkHelper) this.m_aEventSinkHelpers[i];
                            // Delegate.Equals compares target and method, so a fresh delegate
                            // built from the same method and object still matches the stored one.
                            if ((helper.m_DispStateChangedDelegate != null) && helper.m_DispStateChangedDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // count is the size before RemoveAt, so count <= 1 means the
                                // helper just removed was the last. For example, with two
                                // handlers, removing one sees count 2 and keeps the point;
                                // removing the other sees count 1 and releases it.
                                if (count <= 1)
                                {
                                    // Releasing and nulling both fields returns the provider to
                                    // its state before Init, so a later add reconnects from
                                    // scratch.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Returning right after the first match matters: the loop bound
                                // count is stale once RemoveAt has shifted the list.
                                return;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if container does not implement
        /// IConnectionPointContainer; no COM call is made until the first subscription.
        /// </summary>
        public _DDenkow4Events_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        /// <summary>
        /// Unadvises every sink and releases the connection point; errors are ignored, since
        /// the control may already be gone.
        /// </summary>
        private void Finalize()
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    // The list is non-null whenever the connection point is, because Init and the
                    // last removal set or clear both together.
                    foreach (_DDenkow4Events_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Entry point for owners that stop listening to the control: once the remaining cookies
        /// are unadvised, no handler receives further notifications, and the finalizer is
        /// suppressed for this object.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// ComEventInterface makes the runtime route add and remove of this interface's events on a COM
    /// object to _DDenkow4Events_EventProvider, constructed with that object as the container.
    /// ComVisible false keeps this managed-only interface out of COM.
    /// </summary>
    [ComEventInterface(typeof(_DDenkow4Events), typeof(_DDenkow4Events_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DDenkow4Events_Event
    {
        event _DDenkow4Events_DispStateChangedEventHandler DispStateChanged;
    }

    /// <summary>
    /// CoClass lets code write new Denkow4() and get a Denkow4Class; the interface joins the
    /// control's methods with the managed event.
    /// </summary>
    [ComImport, Guid("E52035F9-A2CF-4B6B-B056-BB79087D2F9E"), CoClass(typeof(Denkow4Class))]
    public interface Denkow4 : _DDenkow4, _DDenkow4Events_Event
    {
    }

    /// <summary>
    /// CoClass maps new DenkowMessage() to DenkowMessageClass; the GUID is the same as
    /// IDenkowMessage's, so both name one COM interface.
    /// </summary>
    [ComImport, Guid("D9A0BC8F-BA9A-432C-97EE-DB5114C6C235"), CoClass(typeof(DenkowMessageClass))]
    public interface DenkowMessage : IDenkowMessage
    {
    }

    /// <summary>
    /// CoClass maps new DenkowBitmap() to DenkowBitmapClass; the GUID is the same as
    /// IDenkowBitmap's.
    /// </summary>
    [ComImport, Guid("4D924019-8A70-4E4E-B7B8-CCC7C960592D"), CoClass(typeof(DenkowBitmapClass))]
    public interface DenkowBitmap : IDenkowBitmap
    {
    }

    /// <summary>
    /// Creatable wrapper for the control. ComSourceInterfaces names _DDenkow4Events as its outgoing
    /// interface, which is the one whose connection point the event provider advises.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("270C8899-ABC9-4009-A68E-C0776AF60E51"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComSourceInterfaces("Denkow4Lib._DDenkow4Events\0\0")]
    public class Denkow4Class : _DDenkow4, Denkow4, _DDenkow4Events_Event
    {
        /// <summary>
        /// The runtime implements these accessors, and subscriptions reach the provider declared on
        /// _DDenkow4Events_Event.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern event _DDenkow4Events_DispStateChangedEventHandler DispStateChanged;

        /// <summary>
        /// -552 is the standard dispatch ID for a control's About box.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        /// <summary>
        /// The string crosses to the control as a BSTR.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Show([MarshalAs(UnmanagedType.BStr)] string str);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        public virtual extern void Cancel();
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ComTest();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(18)]
        public virtual extern bool IsRunning();
        [DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsFailed();
        [DispId(25), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void PauseScroll();
        [DispId(26), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RestartScroll();
        [DispId(28), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        [DispId(29), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsPaused();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(30)]
        public virtual extern void ShowMessage([MarshalAs(UnmanagedType.IDispatch)] object mes);
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(33), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object MakeMessage();
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(34)]
        public virtual extern object MakeBitmap(ushort width, ushort height);
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(35)]
        public virtual extern object MakeFont([MarshalAs(UnmanagedType.BStr)] string fontName, float size);
        /// <summary>
        /// The control's own drawing calls take short coordinates, while DenkowBitmapClass takes
        /// int coordinates.
        /// </summary>
        [DispId(36), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Pset(short x, short y);
        /// <summary>
        /// 0x25 is 37, continuing after Pset's 36; the later IDs are written in hex or decimal
        /// interchangeably.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x25)]
        public virtual extern void Preset(short x, short y);
        [DispId(0x26), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short Pget(short x, short y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x27)]
        public virtual extern void Close();
        [DispId(40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ushort SwRead();
        [DispId(0x29), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RomRestart();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2a)]
        public virtual extern void RomWrite();
        [DispId(0x2b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RomRead();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2c)]
        public virtual extern void RomParamWrite();
        [DispId(0x2d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RomParamRead();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2e)]
        public virtual extern void RomDisp(ushort nMsg);
        /// <summary>
        /// The get_ and set_ methods that share a DispId form one indexed property keyed by nMsg:
        /// get reads it, and set writes p1 as the new value. 0x30 is 48 for MsgEnable, 0x31 is 49
        /// for MsgWait, and 50 is MsgScroll.
        /// </summary>
        [SpecialName, DispId(0x30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_MsgEnable(ushort nMsg);
        [DispId(0x30), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_MsgEnable(ushort nMsg, bool p1);
        [SpecialName, DispId(0x31), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_MsgWait(ushort nMsg);
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x31)]
        public virtual extern void set_MsgWait(ushort nMsg, bool p1);
        [DispId(50), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        public virtual extern bool get_MsgScroll(ushort nMsg);
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        public virtual extern void set_MsgScroll(ushort nMsg, bool p1);
        /// <summary>
        /// The RomMessage property at index nMsg holds an IDispatch object and is read and written
        /// through DispId 0x33, which is 51.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33), SpecialName]
        public virtual extern object get_RomMessage(ushort nMsg);
        [SpecialName, DispId(0x33), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_RomMessage(ushort nMsg, [MarshalAs(UnmanagedType.IDispatch)] object p1);
        /// <summary>
        /// 0x3e is 62.
        /// </summary>
        [DispId(0x3e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RomCheck();
    }

    /// <summary>
    /// Creatable wrapper for the message object; each extern member forwards to the COM object
    /// under the DispId it declares.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("9C5BE29D-5A86-4E8C-AA69-330517431D7C"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class DenkowMessageClass : IDenkowMessage, DenkowMessage
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        public virtual extern void AppendMessage([MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AppendString([MarshalAs(UnmanagedType.BStr)] string @string, [MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AppendString0([MarshalAs(UnmanagedType.BStr)] string @string);
        /// <summary>
        /// The IDs skip 4; what counts is that each one matches IDenkowMessage and the COM object,
        /// not that they run in sequence.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern uint GetLength();
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern uint GetData(uint nIdx);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void PutData(uint data);
    }

    /// <summary>
    /// Creatable wrapper for the bitmap object; its DispIds must match IDenkowBitmap.
    /// </summary>
    [Guid("37D8A145-CB91-4522-91C8-32114746902A"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class DenkowBitmapClass : IDenkowBitmap, DenkowBitmap
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern void Pset(int x, int y);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Preset(int x, int y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern void Clear();
    }

    /// <summary>
    /// Pure dispatch interface: calls go through IDispatch.Invoke by DispId, so the DispIds, not
    /// declaration order, must match the COM object.
    /// </summary>
    [ComImport, Guid("4D924019-8A70-4E4E-B7B8-CCC7C960592D"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IDenkowBitmap
    {
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Pset(int x, int y);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Preset(int x, int y);
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
    }

    /// <summary>
    /// Pure dispatch interface shared by DenkowMessageClass and the DenkowMessage coclass
    /// interface; as with IDenkowBitmap, binding is by DispId.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("D9A0BC8F-BA9A-432C-97EE-DB5114C6C235"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IDenkowMessage
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void AppendMessage([MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void AppendString([MarshalAs(UnmanagedType.BStr)] string @string, [MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        void AppendString0([MarshalAs(UnmanagedType.BStr)] string @string);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        uint GetLength();
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        uint GetData(uint nIdx);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        void PutData(uint data);
    }
}
