// Stand-in for the ccTalk COM component (a Windows COM server) and the coin acceptor on its serial
// line. CreateObject("cctalk.cctalkPM") finds it by its ProgId when its DLL lies in the program's
// folder. The serial port COM<n> is the text file COM<n> in the current folder: each line appended
// while connected is one entry of the acceptor's credit buffer, "A B". A above 0 is a coin accepted
// on channel A (B is the sorter path); A = 0 is the error code B. As a serial port, COM<n> is held
// by one connection at a time.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Threading;
using cctalk;

namespace cctalkStub
{
    [ComVisible(true), ProgId("cctalk.cctalkPM")]
    public class cctalkPM : CcctalkPM
    {
        public event _IcctalkPMEvents_TransferEventHandler Transfer;
        public event _IcctalkPMEvents_CoinEventEventHandler CoinEvent;
        public event _IcctalkPMEvents_ErrorEventHandler Error;

        private readonly object gate = new object();
        private StreamReader line;
        private Timer poll;
        private SynchronizationContext caller;
        private string pending = "";
        private static readonly HashSet<string> held = new HashSet<string>();

        public void Connect(byte COM_Port)
        {
            // Throws as the component does when the port can't be opened.
            var stream = new FileStream("COM" + COM_Port, FileMode.Open, FileAccess.Read, FileShare.ReadWrite | FileShare.Delete);
            lock (held)
            {
                if (!held.Add(stream.Name))
                {
                    stream.Dispose();
                    throw new IOException("COM" + COM_Port + " is in use");
                }
            }
            stream.Seek(0, SeekOrigin.End);
            lock (gate)
            {
                line = new StreamReader(stream);
                // The component raises its events on the thread that connected it.
                caller = SynchronizationContext.Current ?? new SynchronizationContext();
                poll = new Timer(Read, null, 50, 50);
            }
        }

        public void Disconnect()
        {
            lock (gate)
            {
                if (poll != null) poll.Dispose();
                if (line != null)
                {
                    lock (held) held.Remove(((FileStream)line.BaseStream).Name);
                    line.Dispose();
                }
                poll = null;
                line = null;
                pending = "";
            }
        }

        private void Read(object state)
        {
            lock (gate)
            {
                if (line == null) return;
                pending += line.ReadToEnd();
                int end;
                while ((end = pending.IndexOf('\n')) >= 0)
                {
                    string[] entry = pending.Substring(0, end).Split(new[] { ' ', '\t', '\r' }, StringSplitOptions.RemoveEmptyEntries);
                    pending = pending.Substring(end + 1);
                    if (entry.Length == 2) caller.Post(Raise, new[] { byte.Parse(entry[0]), byte.Parse(entry[1]) });
                }
            }
        }

        private void Raise(object state)
        {
            var entry = (byte[])state;
            if (entry[0] > 0)
            {
                var handler = CoinEvent;
                if (handler != null) handler(entry[0]);
            }
            else
            {
                var handler = Error;
                if (handler != null) handler(entry[1]);
            }
        }

        public void Send(object data) { throw new NotSupportedException(); }
        public void Selftest() { throw new NotSupportedException(); }
    }
}
