/*
 * Drives MainForm against a pseudo-terminal board on COM3, reaching its private controls and
 * fields by name through the fixture's reflection helpers. Each test starts socat, shows the form
 * and requires that no message box appeared while the port opened. Some tests then pick a tab, set
 * combo boxes or text boxes, click a button and compare the exact frame the board receives. Others
 * write bytes as the board and wait for the status bar notice, the counters, Log.txt or the saved
 * config to change.
 */
using System.Configuration;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using Xunit;

namespace @lock.Tests
{
    /// <summary>What the program does over COM3, one end of a socat pair.</summary>
    public class PortTests : MainFormFixture
    {
        MainForm StartWithBoard()
        {
            StartBoard();
            var form = ShowMainForm();
            Assert.Empty(Messages);
            return form;
        }

        static void ShowTab(MainForm form, string page)
        {
            Get<TabControl>(form, "tabControl1").SelectedTab = Get<TabPage>(form, page);
        }

        static bool PortIsOpen(MainForm form)
        {
            object port = Get<object>(form, "Com");
            return (bool)port.GetType().GetProperty("IsOpen").GetValue(port);
        }

        [Fact]
        public void FindsThePortSavesItsShortNameAndOpensIt()
        {
            var form = StartWithBoard();
            ComboBox ports = Get<ComboBox>(form, "comboBoxForComSelect");
            Assert.Equal("COM3", ports.Text);
            Assert.Equal("COM3", Config("Com"));
            Assert.True(PortIsOpen(form));

            // Clicking the combo box refills it from the WMI query, whose names end in " (COM3)";
            // committing the first item must shorten it back to COM3 and leave the port open.
            Raise(ports, "OnClick", System.EventArgs.Empty);
            Assert.EndsWith(" (COM3)", (string)ports.Items[0]);
            ports.SelectedIndex = 0;
            Raise(ports, "OnSelectionChangeCommitted", System.EventArgs.Empty);
            Assert.Equal("COM3", ports.Items[0]);
            Assert.True(PortIsOpen(form));
        }

        [Fact]
        public void SwitchButtonClosesAndOpensThePort()
        {
            var form = StartWithBoard();
            Button button = Get<Button>(form, "buttonForComSwitch");
            button.PerformClick();
            Assert.False(PortIsOpen(form));
            Assert.Equal("打开串口", button.Text);

            ShowTab(form, "tabPage1");
            Get<Button>(form, "buttonForSendData").PerformClick();
            // With the port closed, Send must give exactly this one message box.
            Assert.Equal(new[] { "请先打开串口！" }, Messages);

            ToolStripStatusLabel clock = Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForCurrentTime");
            string closedAt = clock.Text;
            // Lets the status clock advance at least once while the port is closed, before
            // reopening it.
            WaitFor(() => clock.Text != closedAt);
            button.PerformClick();
            Assert.True(PortIsOpen(form));
            Assert.Equal("关闭串口", button.Text);
        }

        [Fact]
        public void PortOpensWithTheSavedSettingsAndRefusesStopBitZero()
        {
            Configuration config = ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath);
            config.AppSettings.Settings.Add("comboBoxForBaudRate", "9600");
            config.AppSettings.Settings.Add("comboBoxForStopBit", "2");
            config.AppSettings.Settings.Add("comboBoxForDataBit", "7");
            config.AppSettings.Settings.Add("comboBoxForParityCheck", "偶校验");
            config.Save();
            var form = StartWithBoard();
            object port = Get<object>(form, "Com");
            // The saved strings map to port settings: stop bit "2" gives StopBits.Two and 偶校验
            // gives Parity.Even, read back in this fixed order.
            Assert.Equal("9600 Two 7 Even", string.Join(" ", new[] { "BaudRate", "StopBits", "DataBits", "Parity" }.Select(p => port.GetType().GetProperty(p).GetValue(port))));

            Button button = Get<Button>(form, "buttonForComSwitch");
            Get<ComboBox>(form, "comboBoxForStopBit").SelectedItem = "0";
            // The port is open from start-up, so the first click closes it and the second tries to
            // reopen it with stop bit 0, which must give one message and leave it closed.
            button.PerformClick();
            button.PerformClick();
            Assert.False(PortIsOpen(form));
            Assert.Equal(new[] { "串口不支持0位停止位！" }, Messages);
        }

        [Fact]
        public void LockTabSendsMenuFramesWithTypedPassword()
        {
            var form = StartWithBoard();
            ShowTab(form, "tabPage1");
            Get<ComboBox>(form, "comboBoxForCmd1").SelectedItem = "密码";
            Get<ComboBox>(form, "comboBoxForCmd2").SelectedItem = "添加完成";
            Get<Button>(form, "buttonForSendData").PerformClick();
            // The expected frame is the header 66 AA, then 00 F1, length 00 02, payload 00 01 and
            // a closing 00.
            Assert.Equal(new byte[] { 0x66, 0xAA, 0x00, 0xF1, 0x00, 0x02, 0x00, 0x01, 0x00 }, BoardReads(9));

            Get<ComboBox>(form, "comboBoxForCmd1").SelectedItem = "动态密码";
            Get<ComboBox>(form, "comboBoxForCmd3").Text = "123";
            Get<Button>(form, "buttonForSendData").PerformClick();
            Assert.Equal(new byte[] { 0x66, 0xAA, 0x00, 0xF1, 0x00, 0x03, 0x0F, 0x07, 0x0B, 0x00 }, BoardReads(10));
            // The transmit counter totals both frames: 9 + 10 = 19 bytes.
            Assert.Equal(" T：19", Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForTxCount").Text);
            Assert.Contains("] T：66 AA 00 F1 00 03 0F 07 0B 00", File.ReadAllText("Log.txt"));
        }

        [Fact]
        public void AccessoryTabSendsItsFrame()
        {
            var form = StartWithBoard();
            ShowTab(form, "tabPage2");
            Get<ComboBox>(form, "comboBoxForFittingCmd1").SelectedItem = "开锁记录";
            Get<ComboBox>(form, "comboBoxForFittingCmd2").SelectedItem = "密码开锁";
            Get<Button>(form, "buttonForFittingSendData").PerformClick();
            Assert.Equal(new byte[] { 0x66, 0xAA, 0x00, 0xF1, 0x00, 0x04, 0x0C, 0x33, 0x01, 0x01, 0x00 }, BoardReads(11));
        }

        [Fact]
        public void DeviceTabSendsPidWithItsSum()
        {
            var form = StartWithBoard();
            ShowTab(form, "tabPage4");
            Get<TextBox>(form, "textBoxForSetPid").Text = "abc123";
            Get<Button>(form, "buttonForSetPid").PerformClick();
            // The text abc123 goes out as the bytes AB C1 23, and the last byte is the low byte of
            // the sum of the nine before it: 66+AA+80+01+00+03+AB+C1+23 = 0x323, giving 0x23.
            Assert.Equal(new byte[] { 0x66, 0xAA, 0x80, 0x01, 0x00, 0x03, 0xAB, 0xC1, 0x23, 0x23 }, BoardReads(10));
        }

        [Fact]
        public void BoardLogLinesChangeTheNoticeAndGoToTheLog()
        {
            var form = StartWithBoard();
            var onUiThread = ChangedOnUiThread(Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForNotify"));
            BoardSays(Encoding.ASCII.GetBytes("[I] normal mode start\r\n"));
            // Text lines from the board set the notice too, and the first one must leave tab 0
            // selected.
            WaitFor(() => Notice(form) == " 初始化完成");
            Assert.Equal(0, Get<TabControl>(form, "tabControl1").SelectedIndex);

            BoardSays(Encoding.ASCII.GetBytes("[I] start advertising\r\n"));
            WaitFor(() => Notice(form) == " 开始广播");
            WaitFor(() => File.ReadAllText("Log.txt").Contains("start advertising"));
            // Each received chunk is logged after an "] R：" prefix and a line break. The receive
            // counter counts bytes: each line is 23 bytes with CR LF, 46 in all.
            Assert.Contains("] R：\r\n[I] normal mode start", File.ReadAllText("Log.txt"));
            Assert.Equal(" R：46", Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForRXCount").Text);
            // Every notice change must be made on the UI thread, even though DataReceived is
            // raised on another thread.
            Assert.True(onUiThread());
        }

        [Fact]
        public void DeviceTabRepliesShowTheirNotices()
        {
            var form = StartWithBoard();
            ShowTab(form, "tabPage4");
            var onUiThread = ChangedOnUiThread(Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForNotify"));
            // Each reply begins 66 AA 80, then a command byte, a two-byte length and that many
            // bytes; here 0x01 answers the PID set.
            BoardSays(0x66, 0xAA, 0x80, 0x01, 0x00, 0x09, 1, 2, 3, 4, 5, 6, 7, 8, 0x00);
            WaitFor(() => Notice(form) == " PID设置成功");

            BoardSays(0x66, 0xAA, 0x80, 0x40, 0x00, 0x05, 0x41, 0x06, 0x01, 0x01, 0x01);
            WaitFor(() => Notice(form) == " 蓝牙开锁成功");

            // Two replies are written back to back and only the notice of the second is awaited,
            // so the program has to find the 0x30 frame after the 0x03 one.
            BoardSays(0x66, 0xAA, 0x80, 0x03, 0x00, 0x09, 0, 0, 1, 2, 0, 0, 3, 4, 0x01);
            BoardSays(0x66, 0xAA, 0x80, 0x30, 0x00, 0x02, 0x00, 0x00);
            WaitFor(() => Notice(form) == " 恢复出厂设置成功");
            Assert.True(onUiThread());
        }
    }
}
