/*
 * Test base that gives each test its own setting and reaches into MainForm without changing it.
 * The constructor makes a fresh temporary folder the working directory, so the stubbed serial and
 * WMI code look for COM3 there and relative files such as Log.txt land there, and it empties the
 * executable's appSettings before any form is made. Tests call StartBoard before ShowMainForm so
 * that COM3 exists when the form looks for ports. They then drive private controls through Get and
 * Raise, and use WaitFor to pump messages until the program's asynchronous work shows.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace @lock.Tests
{
    /// <summary>
    /// Runs each test in a new working folder with an empty config, shows MainForm as the program
    /// does, and closes every message box it opens (Mono draws one as a form holding msgbox_text).
    /// </summary>
    public abstract class MainFormFixture : IDisposable
    {
        protected readonly string Folder = Path.Combine(Path.GetTempPath(), "lock-test-" + Guid.NewGuid().ToString("N"));
        protected readonly List<string> Messages = new List<string>();
        readonly System.Windows.Forms.Timer closer = new System.Windows.Forms.Timer { Interval = 100 };
        readonly List<Form> shown = new List<Form>();
        Process socat;
        FileStream board;

        protected MainFormFixture()
        {
            Directory.CreateDirectory(Folder);
            Environment.CurrentDirectory = Folder;
            Configuration config = ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath);
            config.AppSettings.Settings.Clear();
            // Mono writes a cleared collection only in Full mode.
            config.Save(ConfigurationSaveMode.Full);
            // Drops the cached appSettings section so the next read through ConfigurationManager
            // sees the emptied file, not values a previous test left.
            ConfigurationManager.RefreshSection("appSettings");
            // A Windows Forms timer ticks on the UI thread only while messages are pumped, and the
            // modal loop of an open message box pumps them. A box is therefore closed while the
            // program still waits in its Show call, and its text goes to Messages in the order
            // found.
            closer.Tick += (s, e) =>
            {
                foreach (Form box in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToArray())
                {
                    Messages.Add((string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box));
                    box.Close();
                }
            };
            closer.Start();
        }

        protected MainForm ShowMainForm()
        {
            var form = new MainForm();
            shown.Add(form);
            form.Show();
            Application.DoEvents();
            return form;
        }

        protected static T Get<T>(MainForm form, string field)
        {
            return (T)typeof(MainForm).GetField(field, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
        }

        protected static void Raise(Control control, string eventMethod, EventArgs e)
        {
            // The method is looked up by the exact runtime type of e, so pass an instance of the
            // type the method declares, such as EventArgs.Empty for OnClick(EventArgs).
            control.GetType().GetMethod(eventMethod, BindingFlags.NonPublic | BindingFlags.Instance, null, new[] { e.GetType() }, null).Invoke(control, new object[] { e });
        }

        protected static string Notice(MainForm form)
        {
            return Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForNotify").Text;
        }

        /// <summary>Whether every change of the item's text from now on is made on this, the UI, thread.</summary>
        protected static Func<bool> ChangedOnUiThread(ToolStripItem item)
        {
            int ui = Thread.CurrentThread.ManagedThreadId;
            bool all = true;
            // The &= keeps the result false once any change comes from another thread.
            item.TextChanged += (s, e) => all &= Thread.CurrentThread.ManagedThreadId == ui;
            return () => all;
        }

        protected static string Config(string key)
        {
            // Reopens the file on each call, so it shows what the program last saved.
            var setting = ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath).AppSettings.Settings[key];
            return setting == null ? null : setting.Value;
        }

        protected static void WaitFor(Func<bool> condition)
        {
            // Polls every 20 ms for up to 10 seconds, pumping messages each time so updates the
            // program hands to the UI thread can run; the final assertion fails the test if the
            // condition never held.
            for (DateTime end = DateTime.Now.AddSeconds(10); !condition() && DateTime.Now < end; Thread.Sleep(20))
            {
                Application.DoEvents();
            }
            Assert.True(condition());
        }

        /// <summary>The board's side: a socat pair whose COM3 end the program opens.</summary>
        protected void StartBoard()
        {
            // socat joins two pseudo-terminals and makes the links COM3 and board in the test
            // folder; raw with echo off passes bytes unchanged and does not send them back to the
            // writer.
            socat = Process.Start(new ProcessStartInfo("socat", "pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=board") { UseShellExecute = false, WorkingDirectory = Folder });
            WaitFor(() => File.Exists("COM3") && File.Exists("board"));
            board = new FileStream("board", FileMode.Open, FileAccess.ReadWrite);
        }

        protected void BoardSays(params byte[] data)
        {
            board.Write(data, 0, data.Length);
            board.Flush();
        }

        protected byte[] BoardReads(int count)
        {
            var data = new byte[count];
            for (int got = 0; got < count; )
            {
                // ReadAsync may return fewer bytes than asked, hence the loop, and waiting through
                // WaitFor turns a missing reply into a failure after 10 seconds instead of a hang.
                var read = board.ReadAsync(data, got, count - got);
                WaitFor(() => read.IsCompleted);
                got += read.Result;
            }
            return data;
        }

        public void Dispose()
        {
            foreach (Form form in shown) form.Close();
            closer.Dispose();
            if (board != null) board.Dispose();
            if (socat != null && !socat.HasExited) socat.Kill();
            // Moves the process out of this test's folder.
            Environment.CurrentDirectory = Path.GetTempPath();
        }
    }
}
