// Stand-in for the Denkow4 LED board's ActiveX control; no board is attached. CreateObject
// finds it by its ProgId where there is no COM. Show writes the text to standard output as what
// the board would show and runs for about ten characters a second; when the text ends or is
// cancelled, every advised sink gets DispStateChanged.
namespace Denkow4
{
    using Denkow4Lib;
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    [ProgId("DENKOW4.Denkow4Ctrl.1")]
    public class Denkow4Ctrl : _DDenkow4, IConnectionPointContainer, IConnectionPoint
    {
        private readonly List<_DDenkow4Events> sinks = new List<_DDenkow4Events>();
        private readonly Timer timer = new Timer();

        public Denkow4Ctrl()
        {
            timer.Tick += delegate { Cancel(); };
        }

        public void Show(string str)
        {
            Console.WriteLine(str);
            Console.Out.Flush();
            timer.Stop();
            timer.Interval = Math.Max(1, str.Length) * 100;
            timer.Start();
        }

        public void Cancel()
        {
            timer.Stop();
            foreach (_DDenkow4Events sink in sinks.ToArray())
            {
                sink.DispStateChanged();
            }
        }

        public bool IsRunning()
        {
            return timer.Enabled;
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            // An interface other than the event interface gives a null connection point in this
            // stub, where a COM connection point container fails the call with
            // CONNECT_E_NOCONNECTION, which .NET callers see as an exception.
            ppCP = riid == typeof(_DDenkow4Events).GUID ? this : null;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            sinks.Add((_DDenkow4Events) pUnkSink);
            pdwCookie = sinks.Count;
        }

        public void AboutBox() { throw new NotImplementedException(); }
        public bool ComTest() { throw new NotImplementedException(); }
        public bool IsFailed() { throw new NotImplementedException(); }
        public void PauseScroll() { throw new NotImplementedException(); }
        public void RestartScroll() { throw new NotImplementedException(); }
        public void Clear() { throw new NotImplementedException(); }
        public bool IsPaused() { throw new NotImplementedException(); }
        public void ShowMessage(object mes) { throw new NotImplementedException(); }
        public object MakeMessage() { throw new NotImplementedException(); }
        public object MakeBitmap(ushort width, ushort height) { throw new NotImplementedException(); }
        public object MakeFont(string fontName, float size) { throw new NotImplementedException(); }
        public void Pset(short x, short y) { throw new NotImplementedException(); }
        public void Preset(short x, short y) { throw new NotImplementedException(); }
        public short Pget(short x, short y) { throw new NotImplementedException(); }
        public void Close() { throw new NotImplementedException(); }
        public ushort SwRead() { throw new NotImplementedException(); }
        public void RomRestart() { throw new NotImplementedException(); }
        public void RomWrite() { throw new NotImplementedException(); }
        public void RomRead() { throw new NotImplementedException(); }
        public void RomParamWrite() { throw new NotImplementedException(); }
        public void RomParamRead() { throw new NotImplementedException(); }
        public void RomDisp(ushort nMsg) { throw new NotImplementedException(); }
        public bool get_MsgEnable(ushort nMsg) { throw new NotImplementedException(); }
        public void set_MsgEnable(ushort nMsg, bool p1) { throw new NotImplementedException(); }
        public bool get_MsgWait(ushort nMsg) { throw new NotImplementedException(); }
        public void set_MsgWait(ushort nMsg, bool p1) { throw new NotImplementedException(); }
        public bool get_MsgScroll(ushort nMsg) { throw new NotImplementedException(); }
        public void set_MsgScroll(ushort nMsg, bool p1) { throw new NotImplementedException(); }
        public object get_RomMessage(ushort nMsg) { throw new NotImplementedException(); }
        public void set_RomMessage(ushort nMsg, object p1) { throw new NotImplementedException(); }
        public bool RomCheck() { throw new NotImplementedException(); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
        /// <summary>
        /// Unadvise throws in this stub, so a sink advised here is never removed, whereas a COM
        /// connection point detaches the sink registered under that cookie.
        /// </summary>
        public void Unadvise(int dwCookie) { throw new NotImplementedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
    }
}
