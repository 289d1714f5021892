/*
 * Declares the managed view of a COM control's automation surface so .NET code can drive it
 * through IDispatch. _DDenkow4 lists the methods and indexed properties a client invokes, each
 * tied to a fixed dispatch ID. _DDenkow4Events is the outgoing interface through which the COM
 * object calls back into a client sink to report DispStateChanged, and the delegate gives that
 * event a managed handler type. Nothing here holds state or code: each call is forwarded by the
 * runtime to the COM object the interface is obtained from, so such an object must exist before
 * any member is used.
 */
namespace Denkow4Lib
{
    /// <summary>
    /// TypeLibType 4096 is the FDispatchable flag and InterfaceType 2 is InterfaceIsIDispatch, so
    /// the runtime reaches these members through IDispatch::Invoke using each DispId rather than
    /// through vtable slots. The order of declarations therefore does not matter, but every DispId
    /// must equal the one the COM object expects. The Guid is the interface identifier tying this
    /// declaration to the COM type.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Int16)(4096)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(((System.Int16)(2)))]
    [System.Runtime.InteropServices.GuidAttribute("E52035F9-A2CF-4B6B-B056-BB79087D2F9E")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _DDenkow4
    {
        /// <summary>
        /// DispId -552 is the standard OLE identifier reserved for an about box, so this entry is
        /// reached by that fixed negative number instead of a control-specific positive ID like the
        /// rest.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(((int)(-552)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void AboutBox();
        
        /// <summary>
        /// The managed string is marshaled as a BSTR allocated for the call, and a null string
        /// crosses as a null BSTR rather than an empty one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void Show([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string @str);
        
        /// <summary>
        /// Cancel shares ID 2 with DispStateChanged in the events interface, which is no clash
        /// because dispatch IDs are only looked up within one interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void Cancel();
        
        /// <summary>
        /// The IDs jump (2, 13, 18, 19 and so on) because each must equal the number the control
        /// publishes; renumbering to close the gaps would make Invoke reach a different member or
        /// fail. The bool result comes back as a VARIANT_BOOL, where the control's -1 and 0 become
        /// true and false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        bool ComTest();
        
        /// <summary>
        /// IsRunning, IsFailed and IsPaused are each a separate Invoke round trip, so reading
        /// several in a row does not give one consistent snapshot of the object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        bool IsRunning();
        
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        bool IsFailed();
        
        /// <summary>
        /// PauseScroll pairs by name with RestartScroll (ID 26) and the IsPaused query (ID 29);
        /// none of the three takes arguments, so they can act only on state the COM object itself
        /// holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void PauseScroll();
        
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RestartScroll();
        
        /// <summary>
        /// Clear takes no arguments and returns nothing, so a caller cannot tell from the call
        /// itself whether it succeeded.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void Clear();
        
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        bool IsPaused();
        
        /// <summary>
        /// The argument crosses as an IDispatch pointer; MakeMessage is the member here whose
        /// result has that same marshaled type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void ShowMessage([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object mes);
        
        /// <summary>
        /// The returned IDispatch pointer arrives wrapped in a runtime callable wrapper typed only
        /// as object. No interface for it is declared here, so its members are reachable only by
        /// late binding, for example through dynamic or reflection.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object MakeMessage();
        
        /// <summary>
        /// Width and height are ushort, so they range 0..65535. A negative int needs an explicit
        /// cast and then wraps, for example -1 becomes 65535.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object MakeBitmap(ushort width, ushort height);
        
        /// <summary>
        /// The font name travels as a BSTR and size as a single-precision float, so 10.5 passes
        /// exactly while 10.1 is rounded to the nearest representable float.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object MakeFont([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string fontName, float size);
        
        /// <summary>
        /// Coordinates are signed 16-bit values, range -32768..32767, unlike the unsigned sizes
        /// MakeBitmap takes. Casting a larger int wraps, for example 40000 becomes -25536, so
        /// callers must range-check before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void Pset(short x, short y);
        
        /// <summary>
        /// Preset takes the same signed coordinate pair as Pset but is dispatched under its own ID
        /// 37.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void Preset(short x, short y);
        
        /// <summary>
        /// The result is a signed 16-bit value, so the caller receives -32768..32767 with no wider
        /// type to hold other codes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        short Pget(short x, short y);
        
        /// <summary>
        /// Close is dispatched like any other member; it does not release the runtime callable
        /// wrapper, which stays alive until Marshal.ReleaseComObject or garbage collection frees
        /// it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void Close();
        
        /// <summary>
        /// SwRead returns an unsigned 16-bit value, so it arrives in 0..65535 with no sign
        /// available to signal an error.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        ushort SwRead();
        
        /// <summary>
        /// The Rom members with IDs 41 to 45 take no arguments and return nothing, so a caller
        /// learns their outcome only through other members such as RomCheck or RomMessage.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RomRestart();
        
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RomWrite();
        
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RomRead();
        
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RomParamWrite();
        
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RomParamRead();
        
        /// <summary>
        /// nMsg has the same ushort type as the index of the Msg and RomMessage properties below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void RomDisp(ushort nMsg);
        
        /// <summary>
        /// The get_/set_ pair sharing ID 48 is one indexed COM property; C# cannot declare a
        /// property with parameters on an interface, so its accessors appear as SpecialName
        /// methods. The runtime calls the getter with DISPATCH_PROPERTYGET and the setter with
        /// DISPATCH_PROPERTYPUT, and the shared ID lets the COM object treat both as one property,
        /// so set_MsgEnable(3, true) followed by get_MsgEnable(3) address the same entry.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        bool get_MsgEnable(ushort nMsg);
        
        /// <summary>
        /// p1 is the value being assigned and follows the index, matching the COM convention that
        /// the put value is the last argument; swapping the two would not compile against this
        /// signature.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_MsgEnable(ushort nMsg, bool p1);
        
        /// <summary>
        /// MsgWait repeats the MsgEnable pattern under ID 49: a ushort index selects the entry and
        /// the bool is marshaled as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        bool get_MsgWait(ushort nMsg);
        
        /// <summary>
        /// The setter must keep ID 49 so the COM object pairs it with get_MsgWait above.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_MsgWait(ushort nMsg, bool p1);
        
        /// <summary>
        /// MsgScroll follows the same indexed-property pattern under ID 50.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        bool get_MsgScroll(ushort nMsg);
        
        /// <summary>
        /// The setter keeps ID 50 so the put reaches the same property as get_MsgScroll.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_MsgScroll(ushort nMsg, bool p1);
        
        /// <summary>
        /// This getter returns an IDispatch object wrapped as object, like MakeMessage, and must be
        /// used through late binding.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object get_RomMessage(ushort nMsg);
        
        /// <summary>
        /// The value crosses as an IDispatch pointer, with the index first and the value last, as
        /// in the Boolean setters above.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_RomMessage(ushort nMsg, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object p1);
        
        /// <summary>
        /// RomCheck returns its bool as a VARIANT_BOOL, like the other queries.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        bool RomCheck();
    }
    
    /// <summary>
    /// Clients implement this outgoing interface as a sink, and because it is IDispatch-based the
    /// COM object calls the sink through Invoke with the DispId below.
    /// </summary>
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("D4402F5A-7C2A-48D2-8BAB-2CE69CB702B3")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4096)))]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _DDenkow4Events
    {
        
        /// <summary>
        /// The event carries no arguments, and the sink must answer to ID 2 for the COM object's
        /// call to reach this method.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(((System.Runtime.CompilerServices.MethodImplOptions)(((int)(System.Runtime.CompilerServices.MethodImplOptions.InternalCall) 
                    | (int)(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)))))]
        void DispStateChanged();
    }
    
    /// <summary>
    /// The handler type has no parameters, matching DispStateChanged, so a handler receives no data
    /// with the event and must read any state it needs back through _DDenkow4. ComVisible(false)
    /// keeps this delegate out of what COM sees.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DDenkow4Events_DispStateChangedEventHandler();
}
