// Stand-in for System.IO.Ports.SerialPort, compiled into lock.exe off Windows: Mono's own cannot
// open a pseudo-terminal and never raises DataReceived. Port "COMn" is the file COMn in the
// working folder (a link to a tty or pty, for example one end of a socat pair). Only the members
// that MainForm calls are here.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace System.IO.Ports
{
    public delegate void SerialDataReceivedEventHandler(object sender, SerialDataReceivedEventArgs e);

    public class SerialDataReceivedEventArgs : EventArgs
    {
        public SerialDataReceivedEventArgs(SerialData eventType) { EventType = eventType; }
        public SerialData EventType { get; private set; }
    }

    public class SerialPort : Component
    {
        [DllImport("libc")] static extern int open(string path, int flags);
        [DllImport("libc")] static extern int close(int fd);
        [DllImport("libc")] static extern IntPtr read(int fd, byte[] buf, IntPtr count);
        [DllImport("libc")] static extern IntPtr write(int fd, byte[] buf, IntPtr count);
        [DllImport("libc")] static extern int poll(PollFd[] fds, uint nfds, int timeout);

        [StructLayout(LayoutKind.Sequential)]
        struct PollFd { public int fd; public short events; public short revents; }

        const int O_RDWR = 2, O_NOCTTY = 0x100;
        const short POLLIN = 1;

        readonly object sync = new object();
        readonly Queue<byte> received = new Queue<byte>();
        int fd = -1;
        int generation;
        bool pending, raising;
        StopBits stopBits;

        public SerialPort() { PortName = "COM1"; BaudRate = 9600; DataBits = 8; StopBits = StopBits.One; }
        public SerialPort(IContainer container) : this() { container.Add(this); }

        public event SerialDataReceivedEventHandler DataReceived;

        public string PortName { get; set; }
        public int BaudRate { get; set; }
        public int DataBits { get; set; }
        /// <summary>Rejects StopBits.None, as the real port does.</summary>
        public StopBits StopBits
        {
            get { return stopBits; }
            set { if (value == StopBits.None) throw new ArgumentOutOfRangeException("StopBits"); stopBits = value; }
        }
        public Parity Parity { get; set; }
        public bool IsOpen { get { return fd >= 0; } }
        /// <summary>
        /// Gives the count even when the port is closed, whereas the real BytesToRead throws
        /// InvalidOperationException on a closed port.
        /// </summary>
        public int BytesToRead { get { lock (sync) return received.Count; } }

        /// <summary>The COMn files in the working folder.</summary>
        public static string[] GetPortNames()
        {
            return Directory.GetFiles(".").Select(Path.GetFileName)
                .Where(n => Regex.IsMatch(n, @"^COM\d+$")).OrderBy(n => n).ToArray();
        }

        public void Open()
        {
            lock (sync)
            {
                if (IsOpen) throw new InvalidOperationException("The port is already open.");
                // BaudRate, DataBits, StopBits and Parity are only stored here and never reach the
                // device, while the real port applies them to the line when it opens and when they
                // change while open.
                int handle = open(PortName, O_RDWR | O_NOCTTY);
                if (handle < 0) throw new IOException("The port '" + PortName + "' does not exist.");
                fd = handle;
                received.Clear();
                int mine = ++generation;
                new Thread(() => ReadLoop(handle, mine)) { IsBackground = true }.Start();
            }
        }

        public void Close()
        {
            lock (sync)
            {
                if (!IsOpen) return;
                close(fd);
                fd = -1;
                generation++;
                Monitor.PulseAll(sync);
            }
        }

        protected override void Dispose(bool disposing)
        {
            Close();
            base.Dispose(disposing);
        }

        public void Write(byte[] buffer, int offset, int count)
        {
            if (!IsOpen) throw new InvalidOperationException("The port is closed.");
            // Skip and Take clamp an out-of-range offset or count, so nothing is thrown. The real
            // Write rejects a negative offset or count with ArgumentOutOfRangeException and a
            // range past the end with ArgumentException.
            byte[] rest = buffer.Skip(offset).Take(count).ToArray();
            while (rest.Length > 0)
            {
                int n = (int)write(fd, rest, (IntPtr)rest.Length);
                if (n < 0) throw new IOException("Writing to " + PortName + " failed.");
                rest = rest.Skip(n).ToArray();
            }
        }

        /// <summary>Waits for one byte, as the real port does with no read time-out.</summary>
        public int ReadByte()
        {
            lock (sync)
            {
                WaitForData();
                return received.Dequeue();
            }
        }

        /// <summary>Waits for at least one byte, then gives what has arrived, up to count.</summary>
        public int Read(byte[] buffer, int offset, int count)
        {
            lock (sync)
            {
                WaitForData();
                int n = Math.Min(count, received.Count);
                for (int i = 0; i < n; i++) buffer[offset + i] = received.Dequeue();
                return n;
            }
        }

        /// <summary>
        /// On a closed port this still gives and empties whatever was left queued, while the real
        /// ReadExisting throws InvalidOperationException.
        /// </summary>
        public string ReadExisting()
        {
            lock (sync)
            {
                byte[] data = received.ToArray();
                received.Clear();
                return Encoding.ASCII.GetString(data);
            }
        }

        void WaitForData()
        {
            while (received.Count == 0)
            {
                if (!IsOpen) throw new InvalidOperationException("The port is closed.");
                Monitor.Wait(sync);
            }
        }

        void ReadLoop(int handle, int mine)
        {
            byte[] chunk = new byte[4096];
            PollFd[] fds = { new PollFd { fd = handle, events = POLLIN } };
            while (true)
            {
                fds[0].revents = 0;
                int ready = poll(fds, 1, 100);
                lock (sync)
                {
                    if (mine != generation) return;
                    if (ready <= 0) continue;
                    int n = (int)read(handle, chunk, (IntPtr)chunk.Length);
                    if (n <= 0) { Monitor.Wait(sync, 100); continue; }
                    for (int i = 0; i < n; i++) received.Enqueue(chunk[i]);
                    Monitor.PulseAll(sync);
                    pending = true;
                    if (raising) continue;
                    raising = true;
                }
                ThreadPool.QueueUserWorkItem(_ => RaiseDataReceived());
            }
        }

        /// <summary>One handler at a time, again while bytes arrived during the last one.</summary>
        void RaiseDataReceived()
        {
            while (true)
            {
                lock (sync)
                {
                    if (!pending || !IsOpen) { raising = false; return; }
                    pending = false;
                }
                SerialDataReceivedEventHandler handler = DataReceived;
                if (handler != null) handler(this, new SerialDataReceivedEventArgs(SerialData.Chars));
            }
        }
    }
}
