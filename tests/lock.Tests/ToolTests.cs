/*
 * Tests the main form's features that work without a serial port: the radix converter, string/hex
 * conversion, log clearing and counters, starting helper programs, and saved settings and menu
 * choices. Each test opens the form with ShowMainForm and finds controls by name with Get. It
 * drives them by setting Text or SelectedItem or by calling PerformClick. It then checks control
 * state, the captured Messages list, files in the working folder, or Config values. The
 * persistence tests close the first form before showing a second one and checking it for the
 * restored values.
 */
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace @lock.Tests
{
    /// <summary>What needs no port: tool tab, Log menu, settings and the command menus.</summary>
    public class ToolTests : MainFormFixture
    {
        [Fact]
        public void StartsWithNoPortAfterSayingSo()
        {
            ShowMainForm();
            // Messages is compared as a whole, so startup must show exactly this one message and
            // no other.
            Assert.Equal(new[] { "请选择可用的串口！" }, Messages);
        }

        [Fact]
        public void RadixConverterFillsTheOtherBoxesGroupedInFours()
        {
            var form = ShowMainForm();
            // Setting Text on any one of the three boxes must update the other two at once,
            // because the asserts follow the assignment directly.
            TextBox hex = Get<TextBox>(form, "textBoxForRadixHEX"), dec = Get<TextBox>(form, "textBoxForRadixDEC"), bin = Get<TextBox>(form, "textBoxForRadixBIN");
            hex.Text = "FF";
            Assert.Equal("255", dec.Text);
            // 0xFF is 255, and its eight binary digits are split into two groups of four with a
            // space.
            Assert.Equal("1111 1111", bin.Text);

            dec.Text = "4660";
            Assert.Equal("1234", hex.Text);
            // 4660 is 0x1234, and each hex digit becomes one four-bit group: 1→0001, 2→0010,
            // 3→0011, 4→0100.
            Assert.Equal("0001 0010 0011 0100", bin.Text);

            bin.Text = "101";
            Assert.Equal("5", hex.Text);
            // Binary input is normalized in its own box as well: "101" is padded to the full group
            // "0101".
            Assert.Equal("0101", bin.Text);
        }

        [Fact]
        public void RadixValueTooLargeShowsAMessage()
        {
            var form = ShowMainForm();
            Messages.Clear();
            // Read without spaces, this is 1 followed by sixteen hex zeros, which is 2^64. The
            // test only requires that every message shown contains "too large".
            Get<TextBox>(form, "textBoxForRadixHEX").Text = "1 0000 0000 0000 0000";
            // The message may appear after the assignment returns, so the test polls instead of
            // asserting at once.
            WaitFor(() => Messages.Count > 0);
            Assert.All(Messages, message => Assert.Contains("too large", message));
            // After the error the converter must still work: 5 becomes binary 0101.
            Get<TextBox>(form, "textBoxForRadixDEC").Text = "5";
            Assert.Equal("0101", Get<TextBox>(form, "textBoxForRadixBIN").Text);
        }

        [Fact]
        public void ConvertsStringToHexAndBack()
        {
            var form = ShowMainForm();
            // The conversion controls sit on this tab, so it is selected before they are used.
            Get<TabControl>(form, "tabControl1").SelectedTab = Get<TabPage>(form, "tabPage3");
            ComboBox mode = Get<ComboBox>(form, "comboBoxForTransSelect");
            TextBox data = Get<TextBox>(form, "textBoxForTransData"), result = Get<TextBox>(form, "textBoxForTransRes");
            Button start = Get<Button>(form, "buttonForTransStart");

            mode.SelectedItem = "StringToHex";
            data.Text = "41x4a4";
            start.PerformClick();
            // The expected output has the lowercase digits in upper case, no 'x', and no lone
            // trailing '4'.
            Assert.Equal("41 4A", result.Text);

            mode.SelectedItem = "HexToString";
            data.Text = "41 4A 0D";
            start.PerformClick();
            // 0x41 and 0x4A print as 'A' and 'J'. The carriage return 0x0D is written as the
            // escape text [\x0D].
            Assert.Equal("AJ[\\x0D]", result.Text);
        }

        [Fact]
        public void ClearLogEmptiesLogAndZeroesCounters()
        {
            var form = ShowMainForm();
            // A non-empty Log.txt lets the test show that clearing truncates the file to zero
            // bytes.
            File.WriteAllText("Log.txt", "old line");
            // The private counter method is called by reflection. The asserts tie a first argument
            // of 2 to the T label and 3 to the R label.
            MethodInfo count = typeof(MainForm).GetMethod("my_SetToolStripStatusLabel", BindingFlags.NonPublic | BindingFlags.Instance);
            count.Invoke(form, new object[] { 2, 5 });
            count.Invoke(form, new object[] { 3, 7 });

            Get<ToolStripMenuItem>(form, "ToolStripMenuItemForClearLog").PerformClick();

            Assert.Equal(0, new FileInfo("Log.txt").Length);
            Assert.Equal(" T：0", Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForTxCount").Text);
            Assert.Equal(" R：0", Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForRXCount").Text);
            // Counting continues from zero after clearing: one more transmit shows T：1.
            count.Invoke(form, new object[] { 2, 1 });
            Assert.Equal(" T：1", Get<ToolStripStatusLabel>(form, "toolStripStatusLabelForTxCount").Text);
        }

        [Fact]
        public void ToolBoxAndLogFolderStartTheirPrograms()
        {
            // The trailing spaces in "calc.exe " and "notepad.exe " are part of the stub file
            // names, and they show up in the expected lines.
            foreach (string program in new[] { "calc.exe ", "notepad.exe ", "Explorer.exe" })
            {
                // Each stub is a shell script that appends its own name, a '|', and its arguments
                // to started.txt.
                File.WriteAllText(program, "#!/bin/sh\necho \"$(basename \"$0\")|$*\" >> started.txt\n");
                // The stubs need the execute bit to run when found on PATH.
                System.Diagnostics.Process.Start("chmod", "+x \"" + Path.GetFullPath(program) + "\"").WaitForExit();
            }
            string path = System.Environment.GetEnvironmentVariable("PATH");
            // Putting the test folder first on PATH makes it win over system programs; ':' is the
            // Unix PATH separator.
            System.Environment.SetEnvironmentVariable("PATH", Folder + ":" + path);
            try
            {
                var form = ShowMainForm();
                Get<ToolStripMenuItem>(form, "ToolStripMenuItemForCalculater").PerformClick();
                Get<ToolStripMenuItem>(form, "ToolStripMenuItemForNote").PerformClick();
                Get<ToolStripMenuItem>(form, "ToolStripMenuItemForOpenLogDirection").PerformClick();
                // The programs run as separate processes, so the test waits until all three lines
                // are written.
                WaitFor(() => File.Exists("started.txt") && File.ReadAllLines("started.txt").Length == 3);
                // Launch order is not fixed, so lines are sorted by their first character: 'E'
                // sorts before 'c' and 'n' in ordinal order.
                Assert.Equal(new[] { "Explorer.exe|/e,/select,Log.txt", "calc.exe |", "notepad.exe |" }, File.ReadAllLines("started.txt").OrderBy(line => line[0]));
                Assert.True(File.Exists("Log.txt"));
            }
            finally
            {
                // PATH is restored even when an assert fails, so later tests do not find the
                // stubs.
                System.Environment.SetEnvironmentVariable("PATH", path);
            }
        }

        [Fact]
        public void SettingsAreSavedAndRestoredAtStart()
        {
            var first = ShowMainForm();
            // Clicking the settings item collapses the first panel of splitContainer1, as the
            // check on the second form shows.
            Get<ToolStripMenuItem>(first, "ToolStripMenuItemForComSetting").PerformClick();
            Get<ToolStripComboBox>(first, "toolStripComboBoxForSoundSwitch").SelectedItem = "关闭声音";
            Get<ComboBox>(first, "comboBoxForBaudRate").SelectedItem = "9600";
            Get<ComboBox>(first, "comboBoxForStopBit").SelectedItem = "2";
            Get<ComboBox>(first, "comboBoxForDataBit").SelectedItem = "7";
            Get<ComboBox>(first, "comboBoxForParityCheck").SelectedItem = "偶校验";
            first.Close();

            var second = ShowMainForm();
            Assert.True(Get<SplitContainer>(second, "splitContainer1").Panel1Collapsed);
            Assert.Equal("关闭声音", Get<ToolStripComboBox>(second, "toolStripComboBoxForSoundSwitch").Text);
            Assert.Equal("9600", Get<ComboBox>(second, "comboBoxForBaudRate").Text);
            Assert.Equal("2", Get<ComboBox>(second, "comboBoxForStopBit").Text);
            Assert.Equal("7", Get<ComboBox>(second, "comboBoxForDataBit").Text);
            Assert.Equal("偶校验", Get<ComboBox>(second, "comboBoxForParityCheck").Text);

            Get<ToolStripMenuItem>(second, "ToolStripMenuItemForComSetting").PerformClick();
            Assert.False(Get<SplitContainer>(second, "splitContainer1").Panel1Collapsed);
            // A second click shows the panel again, and the stored value becomes "false" while the
            // form is still open.
            Assert.Equal("false", Config("ToolStripMenuItemForComSetting"));
        }

        [Fact]
        public void MenuChoicesOfBothTabsAreRestoredAtStart()
        {
            var first = ShowMainForm();
            Get<ComboBox>(first, "comboBoxForCmd1").SelectedItem = "指纹";
            Get<ComboBox>(first, "comboBoxForFittingCmd1").SelectedItem = "门卡";
            first.Close();

            var second = ShowMainForm();
            Assert.Equal("指纹", Get<ComboBox>(second, "comboBoxForCmd1").Text);
            Assert.Equal("门卡", Get<ComboBox>(second, "comboBoxForFittingCmd1").Text);
            // comboBoxForFittingCmd2 is never set in this test, yet it must read this value after
            // the restart.
            Assert.Equal("添加完成", Get<ComboBox>(second, "comboBoxForFittingCmd2").Text);
        }

        [Fact]
        public void FirstMenuFillsTheSecondAndThirdLevels()
        {
            var form = ShowMainForm();
            ComboBox level1 = Get<ComboBox>(form, "comboBoxForCmd1"), level2 = Get<ComboBox>(form, "comboBoxForCmd2"), level3 = Get<ComboBox>(form, "comboBoxForCmd3");

            level1.SelectedItem = "密码";
            // Choosing a first-level item rebuilds the level-2 list and selects its first entry,
            // which in turn fills level 3.
            Assert.Equal(new[] { "自动添加开关", "添加完成", "添加失败" }, level2.Items.Cast<string>());
            Assert.Equal("自动添加开关", level2.Text);
            Assert.Equal(new[] { "自动添加开", "自动添加关" }, level3.Items.Cast<string>());

            level2.SelectedItem = "添加完成";
            // A second-level entry with no third level leaves level 3 empty.
            Assert.Empty(level3.Items);

            level1.SelectedItem = "恢复出厂设置";
            // An entry with no submenus clears both lower levels.
            Assert.Empty(level2.Items);
            Assert.Empty(level3.Items);

            level1.SelectedItem = "动态密码";
            // This entry switches level 3 to the Simple style.
            Assert.Equal(ComboBoxStyle.Simple, level3.DropDownStyle);
        }
    }
}
