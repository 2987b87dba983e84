using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO.Ports;
using System.Threading;
using System.Windows.Forms;

namespace @lock
{
    partial class MainForm
    {
        /// <summary>
        /// 必需的设计器变量。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 清理所有正在使用的资源。
        /// </summary>
        /// <param name="disposing">如果应释放托管资源，为 true；否则为 false。</param>
        /// 
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows 窗体设计器生成的代码

        //InitializeComponent是一般由设计其自定义生成的，函数里属性的排布结构被打乱后将会显示异常
        /// <summary>
        /// 设计器支持所需的方法 - 不要
        /// 使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
            this.menuStrip = new System.Windows.Forms.MenuStrip();
            this.LogToolStripMenuItemForFile = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForClearLog = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForOpenLogDirection = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForComSetting = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForSetting = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripComboBoxForSoundSwitch = new System.Windows.Forms.ToolStripComboBox();
            this.ToolStripMenuItemForRestoreFactory = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForHelp = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemFortuyable锁类dp点规范 = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemFortuyable锁配件dp点规范 = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForLatestVersion = new System.Windows.Forms.ToolStripMenuItem();
            this.statusStrip = new System.Windows.Forms.StatusStrip();
            this.toolStripSplitButtonForTools = new System.Windows.Forms.ToolStripSplitButton();
            this.ToolStripMenuItemForCalculater = new System.Windows.Forms.ToolStripMenuItem();
            this.ToolStripMenuItemForNote = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripStatusLabelForTxCount = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabelForRXCount = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabelForCurrentTime = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabel1 = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolStripStatusLabelForNotify = new System.Windows.Forms.ToolStripStatusLabel();
            this.splitContainer1 = new System.Windows.Forms.SplitContainer();
            this.labelFor配套开发板 = new System.Windows.Forms.Label();
            this.pictureBoxFor配套开发板 = new System.Windows.Forms.PictureBox();
            this.labelForParityCheck = new System.Windows.Forms.Label();
            this.labelForDataBit = new System.Windows.Forms.Label();
            this.labelForStopBit = new System.Windows.Forms.Label();
            this.labelForBaudRate = new System.Windows.Forms.Label();
            this.labelForComSelect = new System.Windows.Forms.Label();
            this.buttonForComSwitch = new System.Windows.Forms.Button();
            this.comboBoxForParityCheck = new System.Windows.Forms.ComboBox();
            this.comboBoxForDataBit = new System.Windows.Forms.ComboBox();
            this.comboBoxForStopBit = new System.Windows.Forms.ComboBox();
            this.comboBoxForBaudRate = new System.Windows.Forms.ComboBox();
            this.comboBoxForComSelect = new System.Windows.Forms.ComboBox();
            this.tabControl1 = new System.Windows.Forms.TabControl();
            this.tabPage1 = new System.Windows.Forms.TabPage();
            this.pictureBoxForOpenMeth = new System.Windows.Forms.PictureBox();
            this.pictureBoxForLock = new System.Windows.Forms.PictureBox();
            this.pictureBoxForBt = new System.Windows.Forms.PictureBox();
            this.buttonForSendData = new System.Windows.Forms.Button();
            this.comboBoxForCmd1 = new System.Windows.Forms.ComboBox();
            this.comboBoxForCmd2 = new System.Windows.Forms.ComboBox();
            this.comboBoxForCmd3 = new System.Windows.Forms.ComboBox();
            this.tabPage2 = new System.Windows.Forms.TabPage();
            this.pictureBoxForFittingOpenMeth = new System.Windows.Forms.PictureBox();
            this.pictureBoxForFittingLock = new System.Windows.Forms.PictureBox();
            this.pictureBoxForFittingBt = new System.Windows.Forms.PictureBox();
            this.buttonForFittingSendData = new System.Windows.Forms.Button();
            this.comboBoxForFittingCmd1 = new System.Windows.Forms.ComboBox();
            this.comboBoxForFittingCmd2 = new System.Windows.Forms.ComboBox();
            this.comboBoxForFittingCmd3 = new System.Windows.Forms.ComboBox();
            this.tabPage3 = new System.Windows.Forms.TabPage();
            this.splitContainer2 = new System.Windows.Forms.SplitContainer();
            this.labelForRadixHEX = new System.Windows.Forms.Label();
            this.labelForRadixDEC = new System.Windows.Forms.Label();
            this.labelForRadixBIN = new System.Windows.Forms.Label();
            this.textBoxForRadixHEX = new System.Windows.Forms.TextBox();
            this.textBoxForRadixDEC = new System.Windows.Forms.TextBox();
            this.textBoxForRadixBIN = new System.Windows.Forms.TextBox();
            this.comboBoxForTransSelect = new System.Windows.Forms.ComboBox();
            this.textBoxForTransRes = new System.Windows.Forms.TextBox();
            this.labelForTransOut = new System.Windows.Forms.Label();
            this.textBoxForTransData = new System.Windows.Forms.TextBox();
            this.buttonForTransStart = new System.Windows.Forms.Button();
            this.labelForTransIn = new System.Windows.Forms.Label();
            this.tabPage4 = new System.Windows.Forms.TabPage();
            this.buttonForRestoreFactory = new System.Windows.Forms.Button();
            this.buttonForDpReportWithTimeStamp = new System.Windows.Forms.Button();
            this.buttonForDpReport = new System.Windows.Forms.Button();
            this.textBoxForDpReportWithTimeStamp = new System.Windows.Forms.TextBox();
            this.textBoxForDpReport = new System.Windows.Forms.TextBox();
            this.buttonForSetConnInterval = new System.Windows.Forms.Button();
            this.buttonForSetAdvInterval = new System.Windows.Forms.Button();
            this.textBoxForSetConnInterval = new System.Windows.Forms.TextBox();
            this.textBoxForSetAdvInterval = new System.Windows.Forms.TextBox();
            this.labelForSetPid = new System.Windows.Forms.Label();
            this.buttonForSetVersion = new System.Windows.Forms.Button();
            this.labelForSetHver = new System.Windows.Forms.Label();
            this.labelForSetFver = new System.Windows.Forms.Label();
            this.buttonForSetAuthInfo = new System.Windows.Forms.Button();
            this.labelForSetKey = new System.Windows.Forms.Label();
            this.labelForSetDid = new System.Windows.Forms.Label();
            this.labelForSetMac = new System.Windows.Forms.Label();
            this.textBoxForSetHver = new System.Windows.Forms.TextBox();
            this.textBoxForSetFver = new System.Windows.Forms.TextBox();
            this.textBoxForSetKey = new System.Windows.Forms.TextBox();
            this.textBoxForSetDid = new System.Windows.Forms.TextBox();
            this.textBoxForSetMac = new System.Windows.Forms.TextBox();
            this.buttonForSetPid = new System.Windows.Forms.Button();
            this.textBoxForSetPid = new System.Windows.Forms.TextBox();
            this.Com = new System.IO.Ports.SerialPort(this.components);
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.menuStrip.SuspendLayout();
            this.statusStrip.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).BeginInit();
            this.splitContainer1.Panel1.SuspendLayout();
            this.splitContainer1.Panel2.SuspendLayout();
            this.splitContainer1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxFor配套开发板)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForOpenMeth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForLock)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForBt)).BeginInit();
            this.tabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForFittingOpenMeth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForFittingLock)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForFittingBt)).BeginInit();
            this.tabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer2)).BeginInit();
            this.splitContainer2.Panel1.SuspendLayout();
            this.splitContainer2.Panel2.SuspendLayout();
            this.splitContainer2.SuspendLayout();
            this.tabPage4.SuspendLayout();
            this.SuspendLayout();
            // 
            // menuStrip
            // 
            this.menuStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.LogToolStripMenuItemForFile,
            this.ToolStripMenuItemForComSetting,
            this.ToolStripMenuItemForSetting,
            this.ToolStripMenuItemForHelp});
            this.menuStrip.Location = new System.Drawing.Point(0, 0);
            this.menuStrip.Name = "menuStrip";
            this.menuStrip.Size = new System.Drawing.Size(877, 25);
            this.menuStrip.TabIndex = 0;
            this.menuStrip.Text = "menuStrip1";
            // 
            // LogToolStripMenuItemForFile
            // 
            this.LogToolStripMenuItemForFile.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.ToolStripMenuItemForClearLog,
            this.ToolStripMenuItemForOpenLogDirection});
            this.LogToolStripMenuItemForFile.Name = "LogToolStripMenuItemForFile";
            this.LogToolStripMenuItemForFile.Size = new System.Drawing.Size(44, 21);
            this.LogToolStripMenuItemForFile.Text = "文件";
            // 
            // ToolStripMenuItemForClearLog
            // 
            this.ToolStripMenuItemForClearLog.Name = "ToolStripMenuItemForClearLog";
            this.ToolStripMenuItemForClearLog.Size = new System.Drawing.Size(170, 22);
            this.ToolStripMenuItemForClearLog.Text = "清空Log文件";
            this.ToolStripMenuItemForClearLog.Click += new System.EventHandler(this.ToolStripMenuItemForClearLog_Click);
            // 
            // ToolStripMenuItemForOpenLogDirection
            // 
            this.ToolStripMenuItemForOpenLogDirection.Name = "ToolStripMenuItemForOpenLogDirection";
            this.ToolStripMenuItemForOpenLogDirection.Size = new System.Drawing.Size(170, 22);
            this.ToolStripMenuItemForOpenLogDirection.Text = "打开Log文件目录";
            this.ToolStripMenuItemForOpenLogDirection.Click += new System.EventHandler(this.ToolStripMenuItemForOpenLogDirection_Click);
            // 
            // ToolStripMenuItemForComSetting
            // 
            this.ToolStripMenuItemForComSetting.Name = "ToolStripMenuItemForComSetting";
            this.ToolStripMenuItemForComSetting.Size = new System.Drawing.Size(68, 21);
            this.ToolStripMenuItemForComSetting.Text = "串口设置";
            this.ToolStripMenuItemForComSetting.Click += new System.EventHandler(this.ToolStripMenuItemForComSetting_Click);
            // 
            // ToolStripMenuItemForSetting
            // 
            this.ToolStripMenuItemForSetting.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripComboBoxForSoundSwitch,
            this.ToolStripMenuItemForRestoreFactory});
            this.ToolStripMenuItemForSetting.Name = "ToolStripMenuItemForSetting";
            this.ToolStripMenuItemForSetting.Size = new System.Drawing.Size(44, 21);
            this.ToolStripMenuItemForSetting.Text = "设置";
            // 
            // toolStripComboBoxForSoundSwitch
            // 
            this.toolStripComboBoxForSoundSwitch.Items.AddRange(new object[] {
            "打开声音",
            "关闭声音"});
            this.toolStripComboBoxForSoundSwitch.Name = "toolStripComboBoxForSoundSwitch";
            this.toolStripComboBoxForSoundSwitch.Size = new System.Drawing.Size(121, 25);
            this.toolStripComboBoxForSoundSwitch.Text = "打开声音";
            this.toolStripComboBoxForSoundSwitch.SelectedIndexChanged += new System.EventHandler(this.ToolStripComboBoxForSoundSwitch_SelectedIndexChanged);
            // 
            // ToolStripMenuItemForRestoreFactory
            // 
            this.ToolStripMenuItemForRestoreFactory.Name = "ToolStripMenuItemForRestoreFactory";
            this.ToolStripMenuItemForRestoreFactory.Size = new System.Drawing.Size(181, 22);
            this.ToolStripMenuItemForRestoreFactory.Text = "恢复出厂设置";
            this.ToolStripMenuItemForRestoreFactory.Click += new System.EventHandler(this.ToolStripMenuItemForRestoreFactory_Click);
            // 
            // ToolStripMenuItemForHelp
            // 
            this.ToolStripMenuItemForHelp.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.ToolStripMenuItemFortuyable锁类dp点规范,
            this.ToolStripMenuItemFortuyable锁配件dp点规范,
            this.ToolStripMenuItemForLatestVersion});
            this.ToolStripMenuItemForHelp.Name = "ToolStripMenuItemForHelp";
            this.ToolStripMenuItemForHelp.Size = new System.Drawing.Size(44, 21);
            this.ToolStripMenuItemForHelp.Text = "帮助";
            // 
            // ToolStripMenuItemFortuyable锁类dp点规范
            // 
            this.ToolStripMenuItemFortuyable锁类dp点规范.Name = "ToolStripMenuItemFortuyable锁类dp点规范";
            this.ToolStripMenuItemFortuyable锁类dp点规范.Size = new System.Drawing.Size(224, 22);
            this.ToolStripMenuItemFortuyable锁类dp点规范.Text = "Tuya_ble_锁类_dp点规范";
            this.ToolStripMenuItemFortuyable锁类dp点规范.Click += new System.EventHandler(this.ToolStripMenuItemForTuyable锁类dp点规范_Click);
            // 
            // ToolStripMenuItemFortuyable锁配件dp点规范
            // 
            this.ToolStripMenuItemFortuyable锁配件dp点规范.Name = "ToolStripMenuItemFortuyable锁配件dp点规范";
            this.ToolStripMenuItemFortuyable锁配件dp点规范.Size = new System.Drawing.Size(224, 22);
            this.ToolStripMenuItemFortuyable锁配件dp点规范.Text = "Tuya_ble_锁配件_dp点规范";
            this.ToolStripMenuItemFortuyable锁配件dp点规范.Click += new System.EventHandler(this.ToolStripMenuItemForTuyable锁配件dp点规范_Click);
            // 
            // ToolStripMenuItemForLatestVersion
            // 
            this.ToolStripMenuItemForLatestVersion.Name = "ToolStripMenuItemForLatestVersion";
            this.ToolStripMenuItemForLatestVersion.Size = new System.Drawing.Size(224, 22);
            this.ToolStripMenuItemForLatestVersion.Text = "最新版本";
            this.ToolStripMenuItemForLatestVersion.Click += new System.EventHandler(this.ToolStripMenuItemForLatestVersion_Click);
            // 
            // statusStrip
            // 
            this.statusStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripSplitButtonForTools,
            this.toolStripStatusLabelForTxCount,
            this.toolStripStatusLabelForRXCount,
            this.toolStripStatusLabelForCurrentTime,
            this.toolStripStatusLabel1,
            this.toolStripStatusLabelForNotify});
            this.statusStrip.Location = new System.Drawing.Point(0, 466);
            this.statusStrip.Name = "statusStrip";
            this.statusStrip.Size = new System.Drawing.Size(877, 26);
            this.statusStrip.TabIndex = 1;
            this.statusStrip.Text = "statusStrip1";
            // 
            // toolStripSplitButtonForTools
            // 
            this.toolStripSplitButtonForTools.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.ToolStripMenuItemForCalculater,
            this.ToolStripMenuItemForNote});
            this.toolStripSplitButtonForTools.Image = ((System.Drawing.Image)(resources.GetObject("toolStripSplitButtonForTools.Image")));
            this.toolStripSplitButtonForTools.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripSplitButtonForTools.Name = "toolStripSplitButtonForTools";
            this.toolStripSplitButtonForTools.Size = new System.Drawing.Size(88, 24);
            this.toolStripSplitButtonForTools.Text = "小工具箱";
            // 
            // ToolStripMenuItemForCalculater
            // 
            this.ToolStripMenuItemForCalculater.Name = "ToolStripMenuItemForCalculater";
            this.ToolStripMenuItemForCalculater.Size = new System.Drawing.Size(112, 22);
            this.ToolStripMenuItemForCalculater.Text = "计算器";
            this.ToolStripMenuItemForCalculater.Click += new System.EventHandler(this.ToolStripMenuItemForCalculater_Click);
            // 
            // ToolStripMenuItemForNote
            // 
            this.ToolStripMenuItemForNote.Name = "ToolStripMenuItemForNote";
            this.ToolStripMenuItemForNote.Size = new System.Drawing.Size(112, 22);
            this.ToolStripMenuItemForNote.Text = "记事本";
            this.ToolStripMenuItemForNote.Click += new System.EventHandler(this.ToolStripMenuItemForNote_Click);
            // 
            // toolStripStatusLabelForTxCount
            // 
            this.toolStripStatusLabelForTxCount.AutoSize = false;
            this.toolStripStatusLabelForTxCount.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left;
            this.toolStripStatusLabelForTxCount.Name = "toolStripStatusLabelForTxCount";
            this.toolStripStatusLabelForTxCount.Size = new System.Drawing.Size(131, 21);
            this.toolStripStatusLabelForTxCount.Text = " T：0";
            this.toolStripStatusLabelForTxCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // toolStripStatusLabelForRXCount
            // 
            this.toolStripStatusLabelForRXCount.AutoSize = false;
            this.toolStripStatusLabelForRXCount.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left;
            this.toolStripStatusLabelForRXCount.Name = "toolStripStatusLabelForRXCount";
            this.toolStripStatusLabelForRXCount.Size = new System.Drawing.Size(131, 21);
            this.toolStripStatusLabelForRXCount.Text = " R：0";
            this.toolStripStatusLabelForRXCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // toolStripStatusLabelForCurrentTime
            // 
            this.toolStripStatusLabelForCurrentTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left;
            this.toolStripStatusLabelForCurrentTime.Name = "toolStripStatusLabelForCurrentTime";
            this.toolStripStatusLabelForCurrentTime.Size = new System.Drawing.Size(169, 21);
            this.toolStripStatusLabelForCurrentTime.Text = "Now：2020/07/31 22:22:22";
            // 
            // toolStripStatusLabel1
            // 
            this.toolStripStatusLabel1.Name = "toolStripStatusLabel1";
            this.toolStripStatusLabel1.Size = new System.Drawing.Size(40, 21);
            this.toolStripStatusLabel1.Text = "        ";
            // 
            // toolStripStatusLabelForNotify
            // 
            this.toolStripStatusLabelForNotify.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left;
            this.toolStripStatusLabelForNotify.Name = "toolStripStatusLabelForNotify";
            this.toolStripStatusLabelForNotify.Size = new System.Drawing.Size(98, 21);
            this.toolStripStatusLabelForNotify.Text = " www.tuya.com";
            // 
            // splitContainer1
            // 
            this.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer1.Location = new System.Drawing.Point(0, 25);
            this.splitContainer1.Name = "splitContainer1";
            // 
            // splitContainer1.Panel1
            // 
            this.splitContainer1.Panel1.AutoScroll = true;
            this.splitContainer1.Panel1.Controls.Add(this.labelFor配套开发板);
            this.splitContainer1.Panel1.Controls.Add(this.pictureBoxFor配套开发板);
            this.splitContainer1.Panel1.Controls.Add(this.labelForParityCheck);
            this.splitContainer1.Panel1.Controls.Add(this.labelForDataBit);
            this.splitContainer1.Panel1.Controls.Add(this.labelForStopBit);
            this.splitContainer1.Panel1.Controls.Add(this.labelForBaudRate);
            this.splitContainer1.Panel1.Controls.Add(this.labelForComSelect);
            this.splitContainer1.Panel1.Controls.Add(this.buttonForComSwitch);
            this.splitContainer1.Panel1.Controls.Add(this.comboBoxForParityCheck);
            this.splitContainer1.Panel1.Controls.Add(this.comboBoxForDataBit);
            this.splitContainer1.Panel1.Controls.Add(this.comboBoxForStopBit);
            this.splitContainer1.Panel1.Controls.Add(this.comboBoxForBaudRate);
            this.splitContainer1.Panel1.Controls.Add(this.comboBoxForComSelect);
            // 
            // splitContainer1.Panel2
            // 
            this.splitContainer1.Panel2.Controls.Add(this.tabControl1);
            this.splitContainer1.Size = new System.Drawing.Size(877, 441);
            this.splitContainer1.SplitterDistance = 163;
            this.splitContainer1.TabIndex = 2;
            // 
            // labelFor配套开发板
            // 
            this.labelFor配套开发板.AutoSize = true;
            this.labelFor配套开发板.Location = new System.Drawing.Point(53, 241);
            this.labelFor配套开发板.Name = "labelFor配套开发板";
            this.labelFor配套开发板.Size = new System.Drawing.Size(65, 12);
            this.labelFor配套开发板.TabIndex = 11;
            this.labelFor配套开发板.Text = "配套开发板";
            // 
            // pictureBoxFor配套开发板
            // 
            this.pictureBoxFor配套开发板.Image = global::@lock.Properties.Resources.开发板;
            this.pictureBoxFor配套开发板.InitialImage = null;
            this.pictureBoxFor配套开发板.Location = new System.Drawing.Point(23, 270);
            this.pictureBoxFor配套开发板.Name = "pictureBoxFor配套开发板";
            this.pictureBoxFor配套开发板.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxFor配套开发板.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxFor配套开发板.TabIndex = 7;
            this.pictureBoxFor配套开发板.TabStop = false;
            // 
            // labelForParityCheck
            // 
            this.labelForParityCheck.AutoSize = true;
            this.labelForParityCheck.Location = new System.Drawing.Point(17, 111);
            this.labelForParityCheck.Name = "labelForParityCheck";
            this.labelForParityCheck.Size = new System.Drawing.Size(53, 12);
            this.labelForParityCheck.TabIndex = 10;
            this.labelForParityCheck.Text = "奇偶校验";
            // 
            // labelForDataBit
            // 
            this.labelForDataBit.AutoSize = true;
            this.labelForDataBit.Location = new System.Drawing.Point(29, 85);
            this.labelForDataBit.Name = "labelForDataBit";
            this.labelForDataBit.Size = new System.Drawing.Size(41, 12);
            this.labelForDataBit.TabIndex = 9;
            this.labelForDataBit.Text = "数据位";
            // 
            // labelForStopBit
            // 
            this.labelForStopBit.AutoSize = true;
            this.labelForStopBit.Location = new System.Drawing.Point(29, 59);
            this.labelForStopBit.Name = "labelForStopBit";
            this.labelForStopBit.Size = new System.Drawing.Size(41, 12);
            this.labelForStopBit.TabIndex = 8;
            this.labelForStopBit.Text = "停止位";
            // 
            // labelForBaudRate
            // 
            this.labelForBaudRate.AutoSize = true;
            this.labelForBaudRate.Location = new System.Drawing.Point(29, 33);
            this.labelForBaudRate.Name = "labelForBaudRate";
            this.labelForBaudRate.Size = new System.Drawing.Size(41, 12);
            this.labelForBaudRate.TabIndex = 7;
            this.labelForBaudRate.Text = "波特率";
            // 
            // labelForComSelect
            // 
            this.labelForComSelect.AutoSize = true;
            this.labelForComSelect.Location = new System.Drawing.Point(17, 7);
            this.labelForComSelect.Name = "labelForComSelect";
            this.labelForComSelect.Size = new System.Drawing.Size(53, 12);
            this.labelForComSelect.TabIndex = 6;
            this.labelForComSelect.Text = "串口选择";
            // 
            // buttonForComSwitch
            // 
            this.buttonForComSwitch.Image = global::@lock.Properties.Resources.关闭串口;
            this.buttonForComSwitch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.buttonForComSwitch.Location = new System.Drawing.Point(76, 134);
            this.buttonForComSwitch.Name = "buttonForComSwitch";
            this.buttonForComSwitch.Size = new System.Drawing.Size(84, 23);
            this.buttonForComSwitch.TabIndex = 5;
            this.buttonForComSwitch.Text = "打开串口";
            this.buttonForComSwitch.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.buttonForComSwitch.UseVisualStyleBackColor = true;
            this.buttonForComSwitch.Click += new System.EventHandler(this.buttonForComSwitch_Click);
            // 
            // comboBoxForParityCheck
            // 
            this.comboBoxForParityCheck.FormattingEnabled = true;
            this.comboBoxForParityCheck.Items.AddRange(new object[] {
            "无",
            "奇校验",
            "偶校验",
            "保留为1",
            "保留为0"});
            this.comboBoxForParityCheck.Location = new System.Drawing.Point(76, 108);
            this.comboBoxForParityCheck.Name = "comboBoxForParityCheck";
            this.comboBoxForParityCheck.Size = new System.Drawing.Size(84, 20);
            this.comboBoxForParityCheck.TabIndex = 4;
            this.comboBoxForParityCheck.Text = "无";
            this.comboBoxForParityCheck.SelectedIndexChanged += new System.EventHandler(this.comboBoxForParityCheck_SelectedIndexChanged);
            // 
            // comboBoxForDataBit
            // 
            this.comboBoxForDataBit.FormattingEnabled = true;
            this.comboBoxForDataBit.Items.AddRange(new object[] {
            "8",
            "7",
            "6",
            "5"});
            this.comboBoxForDataBit.Location = new System.Drawing.Point(76, 82);
            this.comboBoxForDataBit.Name = "comboBoxForDataBit";
            this.comboBoxForDataBit.Size = new System.Drawing.Size(85, 20);
            this.comboBoxForDataBit.TabIndex = 3;
            this.comboBoxForDataBit.Text = "8";
            this.comboBoxForDataBit.SelectedIndexChanged += new System.EventHandler(this.comboBoxForDataBit_SelectedIndexChanged);
            // 
            // comboBoxForStopBit
            // 
            this.comboBoxForStopBit.FormattingEnabled = true;
            this.comboBoxForStopBit.Items.AddRange(new object[] {
            "0",
            "1",
            "1.5",
            "2"});
            this.comboBoxForStopBit.Location = new System.Drawing.Point(76, 56);
            this.comboBoxForStopBit.Name = "comboBoxForStopBit";
            this.comboBoxForStopBit.Size = new System.Drawing.Size(84, 20);
            this.comboBoxForStopBit.TabIndex = 2;
            this.comboBoxForStopBit.Text = "1";
            this.comboBoxForStopBit.SelectedIndexChanged += new System.EventHandler(this.comboBoxForStopBit_SelectedIndexChanged);
            // 
            // comboBoxForBaudRate
            // 
            this.comboBoxForBaudRate.FormattingEnabled = true;
            this.comboBoxForBaudRate.Items.AddRange(new object[] {
            "1382400",
            "921600",
            "460800",
            "256000",
            "230400",
            "128000",
            "115200",
            "76800",
            "57600",
            "43000",
            "38400",
            "19200",
            "14400",
            "9600",
            "4800",
            "2400",
            "1200"});
            this.comboBoxForBaudRate.Location = new System.Drawing.Point(76, 30);
            this.comboBoxForBaudRate.Name = "comboBoxForBaudRate";
            this.comboBoxForBaudRate.Size = new System.Drawing.Size(84, 20);
            this.comboBoxForBaudRate.TabIndex = 1;
            this.comboBoxForBaudRate.Text = "115200";
            this.comboBoxForBaudRate.SelectedIndexChanged += new System.EventHandler(this.comboBoxForBaudRate_SelectedIndexChanged);
            // 
            // comboBoxForComSelect
            // 
            this.comboBoxForComSelect.DropDownWidth = 300;
            this.comboBoxForComSelect.FormattingEnabled = true;
            this.comboBoxForComSelect.Location = new System.Drawing.Point(76, 4);
            this.comboBoxForComSelect.Name = "comboBoxForComSelect";
            this.comboBoxForComSelect.Size = new System.Drawing.Size(84, 20);
            this.comboBoxForComSelect.TabIndex = 0;
            this.comboBoxForComSelect.SelectionChangeCommitted += new System.EventHandler(this.comboBoxForComSelect_SelectionChangeCommitted);
            this.comboBoxForComSelect.Click += new System.EventHandler(this.comboBoxForComSelect_Click);
            // 
            // tabControl1
            // 
            this.tabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom;
            this.tabControl1.Controls.Add(this.tabPage1);
            this.tabControl1.Controls.Add(this.tabPage2);
            this.tabControl1.Controls.Add(this.tabPage3);
            this.tabControl1.Controls.Add(this.tabPage4);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControl1.Location = new System.Drawing.Point(0, 0);
            this.tabControl1.Multiline = true;
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(710, 441);
            this.tabControl1.TabIndex = 0;
            // 
            // tabPage1
            // 
            this.tabPage1.AutoScroll = true;
            this.tabPage1.BackColor = System.Drawing.Color.Transparent;
            this.tabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.tabPage1.Controls.Add(this.pictureBoxForOpenMeth);
            this.tabPage1.Controls.Add(this.pictureBoxForLock);
            this.tabPage1.Controls.Add(this.pictureBoxForBt);
            this.tabPage1.Controls.Add(this.buttonForSendData);
            this.tabPage1.Controls.Add(this.comboBoxForCmd1);
            this.tabPage1.Controls.Add(this.comboBoxForCmd2);
            this.tabPage1.Controls.Add(this.comboBoxForCmd3);
            this.tabPage1.Location = new System.Drawing.Point(4, 4);
            this.tabPage1.Name = "tabPage1";
            this.tabPage1.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage1.Size = new System.Drawing.Size(702, 415);
            this.tabPage1.TabIndex = 0;
            this.tabPage1.Text = "门锁";
            this.tabPage1.UseVisualStyleBackColor = true;
            // 
            // pictureBoxForOpenMeth
            // 
            this.pictureBoxForOpenMeth.InitialImage = null;
            this.pictureBoxForOpenMeth.Location = new System.Drawing.Point(373, 88);
            this.pictureBoxForOpenMeth.Name = "pictureBoxForOpenMeth";
            this.pictureBoxForOpenMeth.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxForOpenMeth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxForOpenMeth.TabIndex = 6;
            this.pictureBoxForOpenMeth.TabStop = false;
            // 
            // pictureBoxForLock
            // 
            this.pictureBoxForLock.Image = global::@lock.Properties.Resources.关锁;
            this.pictureBoxForLock.InitialImage = null;
            this.pictureBoxForLock.Location = new System.Drawing.Point(199, 88);
            this.pictureBoxForLock.Name = "pictureBoxForLock";
            this.pictureBoxForLock.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxForLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxForLock.TabIndex = 5;
            this.pictureBoxForLock.TabStop = false;
            // 
            // pictureBoxForBt
            // 
            this.pictureBoxForBt.Image = global::@lock.Properties.Resources.蓝牙不广播;
            this.pictureBoxForBt.InitialImage = null;
            this.pictureBoxForBt.Location = new System.Drawing.Point(25, 88);
            this.pictureBoxForBt.Name = "pictureBoxForBt";
            this.pictureBoxForBt.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxForBt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxForBt.TabIndex = 4;
            this.pictureBoxForBt.TabStop = false;
            // 
            // buttonForSendData
            // 
            this.buttonForSendData.Location = new System.Drawing.Point(547, 22);
            this.buttonForSendData.Name = "buttonForSendData";
            this.buttonForSendData.Size = new System.Drawing.Size(121, 22);
            this.buttonForSendData.TabIndex = 3;
            this.buttonForSendData.Text = "发送数据";
            this.buttonForSendData.UseVisualStyleBackColor = true;
            this.buttonForSendData.Click += new System.EventHandler(this.buttonForSendData_Click);
            // 
            // comboBoxForCmd1
            // 
            this.comboBoxForCmd1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.comboBoxForCmd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForCmd1.FormattingEnabled = true;
            this.comboBoxForCmd1.IntegralHeight = false;
            this.comboBoxForCmd1.ItemHeight = 16;
            this.comboBoxForCmd1.Location = new System.Drawing.Point(25, 22);
            this.comboBoxForCmd1.MaxDropDownItems = 12;
            this.comboBoxForCmd1.Name = "comboBoxForCmd1";
            this.comboBoxForCmd1.Size = new System.Drawing.Size(121, 22);
            this.comboBoxForCmd1.TabIndex = 0;
            this.comboBoxForCmd1.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.comboBoxForCmd1_DrawItem);
            this.comboBoxForCmd1.SelectedIndexChanged += new System.EventHandler(this.comboBoxForCmd1_SelectedIndexChanged);
            // 
            // comboBoxForCmd2
            // 
            this.comboBoxForCmd2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.comboBoxForCmd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForCmd2.DropDownWidth = 160;
            this.comboBoxForCmd2.FormattingEnabled = true;
            this.comboBoxForCmd2.Location = new System.Drawing.Point(199, 22);
            this.comboBoxForCmd2.MaxDropDownItems = 12;
            this.comboBoxForCmd2.Name = "comboBoxForCmd2";
            this.comboBoxForCmd2.Size = new System.Drawing.Size(121, 22);
            this.comboBoxForCmd2.TabIndex = 1;
            this.comboBoxForCmd2.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.comboBoxForCmd2_DrawItem);
            this.comboBoxForCmd2.SelectedIndexChanged += new System.EventHandler(this.comboBoxForCmd2_SelectedIndexChanged);
            this.comboBoxForCmd2.SelectedValueChanged += new System.EventHandler(this.ComboBoxForCmd2_SelectedValueChanged);
            this.comboBoxForCmd2.TextChanged += new System.EventHandler(this.ComboBoxForCmd2_TextChanged);
            // 
            // comboBoxForCmd3
            // 
            this.comboBoxForCmd3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.comboBoxForCmd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForCmd3.DropDownWidth = 160;
            this.comboBoxForCmd3.FormattingEnabled = true;
            this.comboBoxForCmd3.Location = new System.Drawing.Point(373, 22);
            this.comboBoxForCmd3.MaxDropDownItems = 12;
            this.comboBoxForCmd3.Name = "comboBoxForCmd3";
            this.comboBoxForCmd3.Size = new System.Drawing.Size(121, 22);
            this.comboBoxForCmd3.TabIndex = 2;
            this.comboBoxForCmd3.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.comboBoxForCmd3_DrawItem);
            this.comboBoxForCmd3.SelectedIndexChanged += new System.EventHandler(this.ComboBoxForCmd3_SelectedIndexChanged);
            // 
            // tabPage2
            // 
            this.tabPage2.AutoScroll = true;
            this.tabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.tabPage2.Controls.Add(this.pictureBoxForFittingOpenMeth);
            this.tabPage2.Controls.Add(this.pictureBoxForFittingLock);
            this.tabPage2.Controls.Add(this.pictureBoxForFittingBt);
            this.tabPage2.Controls.Add(this.buttonForFittingSendData);
            this.tabPage2.Controls.Add(this.comboBoxForFittingCmd1);
            this.tabPage2.Controls.Add(this.comboBoxForFittingCmd2);
            this.tabPage2.Controls.Add(this.comboBoxForFittingCmd3);
            this.tabPage2.Location = new System.Drawing.Point(4, 4);
            this.tabPage2.Name = "tabPage2";
            this.tabPage2.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage2.Size = new System.Drawing.Size(702, 415);
            this.tabPage2.TabIndex = 1;
            this.tabPage2.Text = "配件";
            this.tabPage2.UseVisualStyleBackColor = true;
            // 
            // pictureBoxForFittingOpenMeth
            // 
            this.pictureBoxForFittingOpenMeth.InitialImage = null;
            this.pictureBoxForFittingOpenMeth.Location = new System.Drawing.Point(373, 88);
            this.pictureBoxForFittingOpenMeth.Name = "pictureBoxForFittingOpenMeth";
            this.pictureBoxForFittingOpenMeth.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxForFittingOpenMeth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxForFittingOpenMeth.TabIndex = 13;
            this.pictureBoxForFittingOpenMeth.TabStop = false;
            // 
            // pictureBoxForFittingLock
            // 
            this.pictureBoxForFittingLock.Image = global::@lock.Properties.Resources.关锁;
            this.pictureBoxForFittingLock.InitialImage = null;
            this.pictureBoxForFittingLock.Location = new System.Drawing.Point(199, 88);
            this.pictureBoxForFittingLock.Name = "pictureBoxForFittingLock";
            this.pictureBoxForFittingLock.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxForFittingLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxForFittingLock.TabIndex = 12;
            this.pictureBoxForFittingLock.TabStop = false;
            // 
            // pictureBoxForFittingBt
            // 
            this.pictureBoxForFittingBt.Image = global::@lock.Properties.Resources.蓝牙不广播;
            this.pictureBoxForFittingBt.InitialImage = null;
            this.pictureBoxForFittingBt.Location = new System.Drawing.Point(25, 88);
            this.pictureBoxForFittingBt.Name = "pictureBoxForFittingBt";
            this.pictureBoxForFittingBt.Size = new System.Drawing.Size(121, 113);
            this.pictureBoxForFittingBt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBoxForFittingBt.TabIndex = 11;
            this.pictureBoxForFittingBt.TabStop = false;
            // 
            // buttonForFittingSendData
            // 
            this.buttonForFittingSendData.Location = new System.Drawing.Point(547, 22);
            this.buttonForFittingSendData.Name = "buttonForFittingSendData";
            this.buttonForFittingSendData.Size = new System.Drawing.Size(121, 22);
            this.buttonForFittingSendData.TabIndex = 10;
            this.buttonForFittingSendData.Text = "发送数据";
            this.buttonForFittingSendData.UseVisualStyleBackColor = true;
            this.buttonForFittingSendData.Click += new System.EventHandler(this.buttonForFittingSendData_Click);
            // 
            // comboBoxForFittingCmd1
            // 
            this.comboBoxForFittingCmd1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.comboBoxForFittingCmd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForFittingCmd1.FormattingEnabled = true;
            this.comboBoxForFittingCmd1.IntegralHeight = false;
            this.comboBoxForFittingCmd1.ItemHeight = 16;
            this.comboBoxForFittingCmd1.Location = new System.Drawing.Point(25, 22);
            this.comboBoxForFittingCmd1.MaxDropDownItems = 12;
            this.comboBoxForFittingCmd1.Name = "comboBoxForFittingCmd1";
            this.comboBoxForFittingCmd1.Size = new System.Drawing.Size(121, 22);
            this.comboBoxForFittingCmd1.TabIndex = 7;
            this.comboBoxForFittingCmd1.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.comboBoxForFittingCmd1_DrawItem);
            this.comboBoxForFittingCmd1.SelectedIndexChanged += new System.EventHandler(this.ComboBoxForFittingCmd1_SelectedIndexChanged);
            // 
            // comboBoxForFittingCmd2
            // 
            this.comboBoxForFittingCmd2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.comboBoxForFittingCmd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForFittingCmd2.DropDownWidth = 160;
            this.comboBoxForFittingCmd2.FormattingEnabled = true;
            this.comboBoxForFittingCmd2.Location = new System.Drawing.Point(199, 22);
            this.comboBoxForFittingCmd2.MaxDropDownItems = 12;
            this.comboBoxForFittingCmd2.Name = "comboBoxForFittingCmd2";
            this.comboBoxForFittingCmd2.Size = new System.Drawing.Size(121, 22);
            this.comboBoxForFittingCmd2.TabIndex = 8;
            this.comboBoxForFittingCmd2.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.comboBoxForFittingCmd2_DrawItem);
            this.comboBoxForFittingCmd2.SelectedIndexChanged += new System.EventHandler(this.ComboBoxForFittingCmd2_SelectedIndexChanged);
            this.comboBoxForFittingCmd2.SelectedValueChanged += new System.EventHandler(this.ComboBoxForFittingCmd2_SelectedValueChanged);
            // 
            // comboBoxForFittingCmd3
            // 
            this.comboBoxForFittingCmd3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable;
            this.comboBoxForFittingCmd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForFittingCmd3.DropDownWidth = 160;
            this.comboBoxForFittingCmd3.FormattingEnabled = true;
            this.comboBoxForFittingCmd3.Location = new System.Drawing.Point(373, 22);
            this.comboBoxForFittingCmd3.MaxDropDownItems = 12;
            this.comboBoxForFittingCmd3.Name = "comboBoxForFittingCmd3";
            this.comboBoxForFittingCmd3.Size = new System.Drawing.Size(121, 22);
            this.comboBoxForFittingCmd3.TabIndex = 9;
            this.comboBoxForFittingCmd3.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.ComboBoxForFittingCmd3_DrawItem);
            this.comboBoxForFittingCmd3.SelectedIndexChanged += new System.EventHandler(this.ComboBoxForFittingCmd3_SelectedIndexChanged);
            // 
            // tabPage3
            // 
            this.tabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.tabPage3.Controls.Add(this.splitContainer2);
            this.tabPage3.Location = new System.Drawing.Point(4, 4);
            this.tabPage3.Name = "tabPage3";
            this.tabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage3.Size = new System.Drawing.Size(702, 415);
            this.tabPage3.TabIndex = 2;
            this.tabPage3.Text = "工具";
            this.tabPage3.UseVisualStyleBackColor = true;
            // 
            // splitContainer2
            // 
            this.splitContainer2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer2.IsSplitterFixed = true;
            this.splitContainer2.Location = new System.Drawing.Point(3, 3);
            this.splitContainer2.Margin = new System.Windows.Forms.Padding(0);
            this.splitContainer2.Name = "splitContainer2";
            this.splitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal;
            // 
            // splitContainer2.Panel1
            // 
            this.splitContainer2.Panel1.AutoScroll = true;
            this.splitContainer2.Panel1.Controls.Add(this.labelForRadixHEX);
            this.splitContainer2.Panel1.Controls.Add(this.labelForRadixDEC);
            this.splitContainer2.Panel1.Controls.Add(this.labelForRadixBIN);
            this.splitContainer2.Panel1.Controls.Add(this.textBoxForRadixHEX);
            this.splitContainer2.Panel1.Controls.Add(this.textBoxForRadixDEC);
            this.splitContainer2.Panel1.Controls.Add(this.textBoxForRadixBIN);
            // 
            // splitContainer2.Panel2
            // 
            this.splitContainer2.Panel2.AutoScroll = true;
            this.splitContainer2.Panel2.BackColor = System.Drawing.Color.WhiteSmoke;
            this.splitContainer2.Panel2.Controls.Add(this.comboBoxForTransSelect);
            this.splitContainer2.Panel2.Controls.Add(this.textBoxForTransRes);
            this.splitContainer2.Panel2.Controls.Add(this.labelForTransOut);
            this.splitContainer2.Panel2.Controls.Add(this.textBoxForTransData);
            this.splitContainer2.Panel2.Controls.Add(this.buttonForTransStart);
            this.splitContainer2.Panel2.Controls.Add(this.labelForTransIn);
            this.splitContainer2.Size = new System.Drawing.Size(692, 405);
            this.splitContainer2.SplitterDistance = 182;
            this.splitContainer2.TabIndex = 12;
            // 
            // labelForRadixHEX
            // 
            this.labelForRadixHEX.AutoSize = true;
            this.labelForRadixHEX.Location = new System.Drawing.Point(13, 16);
            this.labelForRadixHEX.Name = "labelForRadixHEX";
            this.labelForRadixHEX.Size = new System.Drawing.Size(23, 12);
            this.labelForRadixHEX.TabIndex = 0;
            this.labelForRadixHEX.Text = "HEX";
            // 
            // labelForRadixDEC
            // 
            this.labelForRadixDEC.AutoSize = true;
            this.labelForRadixDEC.Location = new System.Drawing.Point(13, 59);
            this.labelForRadixDEC.Name = "labelForRadixDEC";
            this.labelForRadixDEC.Size = new System.Drawing.Size(23, 12);
            this.labelForRadixDEC.TabIndex = 1;
            this.labelForRadixDEC.Text = "DEC";
            // 
            // labelForRadixBIN
            // 
            this.labelForRadixBIN.AutoSize = true;
            this.labelForRadixBIN.Location = new System.Drawing.Point(13, 102);
            this.labelForRadixBIN.Name = "labelForRadixBIN";
            this.labelForRadixBIN.Size = new System.Drawing.Size(23, 12);
            this.labelForRadixBIN.TabIndex = 2;
            this.labelForRadixBIN.Text = "BIN";
            // 
            // textBoxForRadixHEX
            // 
            this.textBoxForRadixHEX.Location = new System.Drawing.Point(42, 16);
            this.textBoxForRadixHEX.Name = "textBoxForRadixHEX";
            this.textBoxForRadixHEX.Size = new System.Drawing.Size(621, 21);
            this.textBoxForRadixHEX.TabIndex = 3;
            this.textBoxForRadixHEX.TextChanged += new System.EventHandler(this.TextBoxForRadixHEX_TextChanged);
            this.textBoxForRadixHEX.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TextBoxForRadixHEX_KeyDown);
            // 
            // textBoxForRadixDEC
            // 
            this.textBoxForRadixDEC.Location = new System.Drawing.Point(42, 59);
            this.textBoxForRadixDEC.Name = "textBoxForRadixDEC";
            this.textBoxForRadixDEC.Size = new System.Drawing.Size(621, 21);
            this.textBoxForRadixDEC.TabIndex = 4;
            this.textBoxForRadixDEC.TextChanged += new System.EventHandler(this.TextBoxForRadixDEC_TextChanged);
            this.textBoxForRadixDEC.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TextBoxForRadixDEC_KeyDown);
            // 
            // textBoxForRadixBIN
            // 
            this.textBoxForRadixBIN.Location = new System.Drawing.Point(42, 102);
            this.textBoxForRadixBIN.Multiline = true;
            this.textBoxForRadixBIN.Name = "textBoxForRadixBIN";
            this.textBoxForRadixBIN.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textBoxForRadixBIN.Size = new System.Drawing.Size(621, 61);
            this.textBoxForRadixBIN.TabIndex = 5;
            this.textBoxForRadixBIN.TextChanged += new System.EventHandler(this.TextBoxForRadixBIN_TextChanged);
            this.textBoxForRadixBIN.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TextBoxForRadixBIN_KeyDown);
            // 
            // comboBoxForTransSelect
            // 
            this.comboBoxForTransSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxForTransSelect.FormattingEnabled = true;
            this.comboBoxForTransSelect.Items.AddRange(new object[] {
            "StringToHex",
            "HexToString"});
            this.comboBoxForTransSelect.Location = new System.Drawing.Point(42, 25);
            this.comboBoxForTransSelect.Name = "comboBoxForTransSelect";
            this.comboBoxForTransSelect.Size = new System.Drawing.Size(121, 20);
            this.comboBoxForTransSelect.TabIndex = 6;
            // 
            // textBoxForTransRes
            // 
            this.textBoxForTransRes.Location = new System.Drawing.Point(42, 140);
            this.textBoxForTransRes.Multiline = true;
            this.textBoxForTransRes.Name = "textBoxForTransRes";
            this.textBoxForTransRes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textBoxForTransRes.Size = new System.Drawing.Size(621, 61);
            this.textBoxForTransRes.TabIndex = 8;
            this.textBoxForTransRes.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TextBoxForTransRes_KeyDown);
            // 
            // labelForTransOut
            // 
            this.labelForTransOut.AutoSize = true;
            this.labelForTransOut.Location = new System.Drawing.Point(13, 140);
            this.labelForTransOut.Name = "labelForTransOut";
            this.labelForTransOut.Size = new System.Drawing.Size(23, 12);
            this.labelForTransOut.TabIndex = 10;
            this.labelForTransOut.Text = "OUT";
            // 
            // textBoxForTransData
            // 
            this.textBoxForTransData.Location = new System.Drawing.Point(42, 61);
            this.textBoxForTransData.Multiline = true;
            this.textBoxForTransData.Name = "textBoxForTransData";
            this.textBoxForTransData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textBoxForTransData.Size = new System.Drawing.Size(621, 61);
            this.textBoxForTransData.TabIndex = 7;
            this.textBoxForTransData.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TextBoxForTransData_KeyDown);
            // 
            // buttonForTransStart
            // 
            this.buttonForTransStart.Location = new System.Drawing.Point(542, 25);
            this.buttonForTransStart.Name = "buttonForTransStart";
            this.buttonForTransStart.Size = new System.Drawing.Size(121, 26);
            this.buttonForTransStart.TabIndex = 11;
            this.buttonForTransStart.Text = "转 换";
            this.buttonForTransStart.UseVisualStyleBackColor = true;
            this.buttonForTransStart.Click += new System.EventHandler(this.ButtonForTransStart_Click);
            // 
            // labelForTransIn
            // 
            this.labelForTransIn.AutoSize = true;
            this.labelForTransIn.Location = new System.Drawing.Point(13, 61);
            this.labelForTransIn.Name = "labelForTransIn";
            this.labelForTransIn.Size = new System.Drawing.Size(17, 12);
            this.labelForTransIn.TabIndex = 9;
            this.labelForTransIn.Text = "IN";
            // 
            // tabPage4
            // 
            this.tabPage4.Controls.Add(this.buttonForRestoreFactory);
            this.tabPage4.Controls.Add(this.buttonForDpReportWithTimeStamp);
            this.tabPage4.Controls.Add(this.buttonForDpReport);
            this.tabPage4.Controls.Add(this.textBoxForDpReportWithTimeStamp);
            this.tabPage4.Controls.Add(this.textBoxForDpReport);
            this.tabPage4.Controls.Add(this.buttonForSetConnInterval);
            this.tabPage4.Controls.Add(this.buttonForSetAdvInterval);
            this.tabPage4.Controls.Add(this.textBoxForSetConnInterval);
            this.tabPage4.Controls.Add(this.textBoxForSetAdvInterval);
            this.tabPage4.Controls.Add(this.labelForSetPid);
            this.tabPage4.Controls.Add(this.buttonForSetVersion);
            this.tabPage4.Controls.Add(this.labelForSetHver);
            this.tabPage4.Controls.Add(this.labelForSetFver);
            this.tabPage4.Controls.Add(this.buttonForSetAuthInfo);
            this.tabPage4.Controls.Add(this.labelForSetKey);
            this.tabPage4.Controls.Add(this.labelForSetDid);
            this.tabPage4.Controls.Add(this.labelForSetMac);
            this.tabPage4.Controls.Add(this.textBoxForSetHver);
            this.tabPage4.Controls.Add(this.textBoxForSetFver);
            this.tabPage4.Controls.Add(this.textBoxForSetKey);
            this.tabPage4.Controls.Add(this.textBoxForSetDid);
            this.tabPage4.Controls.Add(this.textBoxForSetMac);
            this.tabPage4.Controls.Add(this.buttonForSetPid);
            this.tabPage4.Controls.Add(this.textBoxForSetPid);
            this.tabPage4.Location = new System.Drawing.Point(4, 4);
            this.tabPage4.Name = "tabPage4";
            this.tabPage4.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage4.Size = new System.Drawing.Size(702, 415);
            this.tabPage4.TabIndex = 3;
            this.tabPage4.Text = "设备（测试）";
            this.tabPage4.UseVisualStyleBackColor = true;
            // 
            // buttonForRestoreFactory
            // 
            this.buttonForRestoreFactory.Location = new System.Drawing.Point(447, 360);
            this.buttonForRestoreFactory.Name = "buttonForRestoreFactory";
            this.buttonForRestoreFactory.Size = new System.Drawing.Size(101, 23);
            this.buttonForRestoreFactory.TabIndex = 23;
            this.buttonForRestoreFactory.Text = "恢复出厂设置";
            this.buttonForRestoreFactory.UseVisualStyleBackColor = true;
            this.buttonForRestoreFactory.Click += new System.EventHandler(this.ButtonForRestoreFactory_Click);
            // 
            // buttonForDpReportWithTimeStamp
            // 
            this.buttonForDpReportWithTimeStamp.Location = new System.Drawing.Point(289, 360);
            this.buttonForDpReportWithTimeStamp.Name = "buttonForDpReportWithTimeStamp";
            this.buttonForDpReportWithTimeStamp.Size = new System.Drawing.Size(101, 23);
            this.buttonForDpReportWithTimeStamp.TabIndex = 22;
            this.buttonForDpReportWithTimeStamp.Text = "DP上报（UNIX）";
            this.buttonForDpReportWithTimeStamp.UseVisualStyleBackColor = true;
            this.buttonForDpReportWithTimeStamp.Click += new System.EventHandler(this.ButtonForDpReportWithTimeStamp_Click);
            // 
            // buttonForDpReport
            // 
            this.buttonForDpReport.Location = new System.Drawing.Point(289, 331);
            this.buttonForDpReport.Name = "buttonForDpReport";
            this.buttonForDpReport.Size = new System.Drawing.Size(101, 23);
            this.buttonForDpReport.TabIndex = 21;
            this.buttonForDpReport.Text = "DP上报";
            this.buttonForDpReport.UseVisualStyleBackColor = true;
            this.buttonForDpReport.Click += new System.EventHandler(this.ButtonForDpReport_Click);
            // 
            // textBoxForDpReportWithTimeStamp
            // 
            this.textBoxForDpReportWithTimeStamp.Location = new System.Drawing.Point(48, 360);
            this.textBoxForDpReportWithTimeStamp.Name = "textBoxForDpReportWithTimeStamp";
            this.textBoxForDpReportWithTimeStamp.Size = new System.Drawing.Size(221, 21);
            this.textBoxForDpReportWithTimeStamp.TabIndex = 20;
            // 
            // textBoxForDpReport
            // 
            this.textBoxForDpReport.Location = new System.Drawing.Point(48, 333);
            this.textBoxForDpReport.Name = "textBoxForDpReport";
            this.textBoxForDpReport.Size = new System.Drawing.Size(221, 21);
            this.textBoxForDpReport.TabIndex = 19;
            // 
            // buttonForSetConnInterval
            // 
            this.buttonForSetConnInterval.Location = new System.Drawing.Point(289, 283);
            this.buttonForSetConnInterval.Name = "buttonForSetConnInterval";
            this.buttonForSetConnInterval.Size = new System.Drawing.Size(101, 23);
            this.buttonForSetConnInterval.TabIndex = 18;
            this.buttonForSetConnInterval.Text = "设置连接间隔";
            this.buttonForSetConnInterval.UseVisualStyleBackColor = true;
            this.buttonForSetConnInterval.Click += new System.EventHandler(this.ButtonForSetConnInterval_Click);
            // 
            // buttonForSetAdvInterval
            // 
            this.buttonForSetAdvInterval.Location = new System.Drawing.Point(289, 254);
            this.buttonForSetAdvInterval.Name = "buttonForSetAdvInterval";
            this.buttonForSetAdvInterval.Size = new System.Drawing.Size(101, 23);
            this.buttonForSetAdvInterval.TabIndex = 17;
            this.buttonForSetAdvInterval.Text = "设置广播间隔";
            this.buttonForSetAdvInterval.UseVisualStyleBackColor = true;
            this.buttonForSetAdvInterval.Click += new System.EventHandler(this.ButtonForSetAdvInterval_Click);
            // 
            // textBoxForSetConnInterval
            // 
            this.textBoxForSetConnInterval.Location = new System.Drawing.Point(48, 283);
            this.textBoxForSetConnInterval.Name = "textBoxForSetConnInterval";
            this.textBoxForSetConnInterval.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetConnInterval.TabIndex = 16;
            // 
            // textBoxForSetAdvInterval
            // 
            this.textBoxForSetAdvInterval.Location = new System.Drawing.Point(48, 256);
            this.textBoxForSetAdvInterval.Name = "textBoxForSetAdvInterval";
            this.textBoxForSetAdvInterval.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetAdvInterval.TabIndex = 15;
            // 
            // labelForSetPid
            // 
            this.labelForSetPid.AutoSize = true;
            this.labelForSetPid.Location = new System.Drawing.Point(17, 26);
            this.labelForSetPid.Name = "labelForSetPid";
            this.labelForSetPid.Size = new System.Drawing.Size(23, 12);
            this.labelForSetPid.TabIndex = 14;
            this.labelForSetPid.Text = "PID";
            // 
            // buttonForSetVersion
            // 
            this.buttonForSetVersion.Location = new System.Drawing.Point(289, 177);
            this.buttonForSetVersion.Name = "buttonForSetVersion";
            this.buttonForSetVersion.Size = new System.Drawing.Size(101, 23);
            this.buttonForSetVersion.TabIndex = 13;
            this.buttonForSetVersion.Text = "设置版本号";
            this.buttonForSetVersion.UseVisualStyleBackColor = true;
            this.buttonForSetVersion.Click += new System.EventHandler(this.ButtonForSetVersion_Click);
            // 
            // labelForSetHver
            // 
            this.labelForSetHver.AutoSize = true;
            this.labelForSetHver.Location = new System.Drawing.Point(17, 186);
            this.labelForSetHver.Name = "labelForSetHver";
            this.labelForSetHver.Size = new System.Drawing.Size(29, 12);
            this.labelForSetHver.TabIndex = 12;
            this.labelForSetHver.Text = "HVER";
            // 
            // labelForSetFver
            // 
            this.labelForSetFver.AutoSize = true;
            this.labelForSetFver.Location = new System.Drawing.Point(17, 159);
            this.labelForSetFver.Name = "labelForSetFver";
            this.labelForSetFver.Size = new System.Drawing.Size(29, 12);
            this.labelForSetFver.TabIndex = 11;
            this.labelForSetFver.Text = "FVER";
            // 
            // buttonForSetAuthInfo
            // 
            this.buttonForSetAuthInfo.Location = new System.Drawing.Point(289, 109);
            this.buttonForSetAuthInfo.Name = "buttonForSetAuthInfo";
            this.buttonForSetAuthInfo.Size = new System.Drawing.Size(101, 23);
            this.buttonForSetAuthInfo.TabIndex = 10;
            this.buttonForSetAuthInfo.Text = "设置授权信息";
            this.buttonForSetAuthInfo.UseVisualStyleBackColor = true;
            this.buttonForSetAuthInfo.Click += new System.EventHandler(this.ButtonForSetAuthInfo_Click);
            // 
            // labelForSetKey
            // 
            this.labelForSetKey.AutoSize = true;
            this.labelForSetKey.Location = new System.Drawing.Point(17, 118);
            this.labelForSetKey.Name = "labelForSetKey";
            this.labelForSetKey.Size = new System.Drawing.Size(23, 12);
            this.labelForSetKey.TabIndex = 9;
            this.labelForSetKey.Text = "KEY";
            // 
            // labelForSetDid
            // 
            this.labelForSetDid.AutoSize = true;
            this.labelForSetDid.Location = new System.Drawing.Point(17, 91);
            this.labelForSetDid.Name = "labelForSetDid";
            this.labelForSetDid.Size = new System.Drawing.Size(23, 12);
            this.labelForSetDid.TabIndex = 8;
            this.labelForSetDid.Text = "DID";
            // 
            // labelForSetMac
            // 
            this.labelForSetMac.AutoSize = true;
            this.labelForSetMac.Location = new System.Drawing.Point(17, 63);
            this.labelForSetMac.Name = "labelForSetMac";
            this.labelForSetMac.Size = new System.Drawing.Size(23, 12);
            this.labelForSetMac.TabIndex = 7;
            this.labelForSetMac.Text = "MAC";
            // 
            // textBoxForSetHver
            // 
            this.textBoxForSetHver.Location = new System.Drawing.Point(48, 177);
            this.textBoxForSetHver.Name = "textBoxForSetHver";
            this.textBoxForSetHver.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetHver.TabIndex = 6;
            // 
            // textBoxForSetFver
            // 
            this.textBoxForSetFver.Location = new System.Drawing.Point(48, 150);
            this.textBoxForSetFver.Name = "textBoxForSetFver";
            this.textBoxForSetFver.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetFver.TabIndex = 5;
            // 
            // textBoxForSetKey
            // 
            this.textBoxForSetKey.Location = new System.Drawing.Point(48, 109);
            this.textBoxForSetKey.Name = "textBoxForSetKey";
            this.textBoxForSetKey.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetKey.TabIndex = 4;
            // 
            // textBoxForSetDid
            // 
            this.textBoxForSetDid.Location = new System.Drawing.Point(48, 82);
            this.textBoxForSetDid.Name = "textBoxForSetDid";
            this.textBoxForSetDid.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetDid.TabIndex = 3;
            // 
            // textBoxForSetMac
            // 
            this.textBoxForSetMac.Location = new System.Drawing.Point(48, 55);
            this.textBoxForSetMac.Name = "textBoxForSetMac";
            this.textBoxForSetMac.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetMac.TabIndex = 2;
            // 
            // buttonForSetPid
            // 
            this.buttonForSetPid.Location = new System.Drawing.Point(289, 18);
            this.buttonForSetPid.Name = "buttonForSetPid";
            this.buttonForSetPid.Size = new System.Drawing.Size(101, 23);
            this.buttonForSetPid.TabIndex = 1;
            this.buttonForSetPid.Text = "设置PID";
            this.buttonForSetPid.UseVisualStyleBackColor = true;
            this.buttonForSetPid.Click += new System.EventHandler(this.ButtonForSetPid_Click);
            // 
            // textBoxForSetPid
            // 
            this.textBoxForSetPid.Location = new System.Drawing.Point(48, 20);
            this.textBoxForSetPid.Name = "textBoxForSetPid";
            this.textBoxForSetPid.Size = new System.Drawing.Size(221, 21);
            this.textBoxForSetPid.TabIndex = 0;
            // 
            // Com
            // 
            this.Com.DataReceived += new System.IO.Ports.SerialDataReceivedEventHandler(this.com_DataReceived);
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Interval = 1000;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // MainForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(877, 492);
            this.Controls.Add(this.splitContainer1);
            this.Controls.Add(this.statusStrip);
            this.Controls.Add(this.menuStrip);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MainMenuStrip = this.menuStrip;
            this.Name = "MainForm";
            this.Text = "涂鸦门锁模拟器-版本0.2.6（作者：张三）";
            this.Load += new System.EventHandler(this.MainForm_Load);
            this.menuStrip.ResumeLayout(false);
            this.menuStrip.PerformLayout();
            this.statusStrip.ResumeLayout(false);
            this.statusStrip.PerformLayout();
            this.splitContainer1.Panel1.ResumeLayout(false);
            this.splitContainer1.Panel1.PerformLayout();
            this.splitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).EndInit();
            this.splitContainer1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxFor配套开发板)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForOpenMeth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForLock)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForBt)).EndInit();
            this.tabPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForFittingOpenMeth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForFittingLock)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBoxForFittingBt)).EndInit();
            this.tabPage3.ResumeLayout(false);
            this.splitContainer2.Panel1.ResumeLayout(false);
            this.splitContainer2.Panel1.PerformLayout();
            this.splitContainer2.Panel2.ResumeLayout(false);
            this.splitContainer2.Panel2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer2)).EndInit();
            this.splitContainer2.ResumeLayout(false);
            this.tabPage4.ResumeLayout(false);
            this.tabPage4.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        private MenuStrip menuStrip;
        private ToolStripMenuItem ToolStripMenuItemForComSetting;
        private ToolStripMenuItem ToolStripMenuItemForHelp;
        private StatusStrip statusStrip;
        private ToolStripSplitButton toolStripSplitButtonForTools;
        private ToolStripStatusLabel toolStripStatusLabelForTxCount;
        private ToolStripStatusLabel toolStripStatusLabelForRXCount;
        private ToolStripStatusLabel toolStripStatusLabelForCurrentTime;
        private ToolStripStatusLabel toolStripStatusLabelForNotify;
        private ToolStripMenuItem ToolStripMenuItemForCalculater;
        private SplitContainer splitContainer1;
        private TabControl tabControl1;
        private TabPage tabPage1;
        private TabPage tabPage2;
        private ComboBox comboBoxForBaudRate;
        private ComboBox comboBoxForComSelect;
        private ComboBox comboBoxForParityCheck;
        private ComboBox comboBoxForDataBit;
        private ComboBox comboBoxForStopBit;
        private Button buttonForComSwitch;
        private Label labelForParityCheck;
        private Label labelForDataBit;
        private Label labelForStopBit;
        private Label labelForBaudRate;
        private Label labelForComSelect;
        private SerialPort Com;
        private ToolStripMenuItem LogToolStripMenuItemForFile;
        private ToolStripMenuItem ToolStripMenuItemForClearLog;
        private ToolStripMenuItem ToolStripMenuItemForOpenLogDirection;
        private System.Windows.Forms.Timer timer1;
        private ComboBox comboBoxForCmd3;
        private ComboBox comboBoxForCmd2;
        private ComboBox comboBoxForCmd1;
        private Button buttonForSendData;
        private PictureBox pictureBoxForBt;
        private ToolStripStatusLabel toolStripStatusLabel1;
        private ToolStripMenuItem ToolStripMenuItemForSetting;
        private ToolStripComboBox toolStripComboBoxForSoundSwitch;
        private PictureBox pictureBoxForOpenMeth;
        private PictureBox pictureBoxForLock;
        private ToolStripMenuItem ToolStripMenuItemForRestoreFactory;
        private ToolStripMenuItem ToolStripMenuItemFortuyable锁类dp点规范;
        private ToolStripMenuItem ToolStripMenuItemFortuyable锁配件dp点规范;
        private TabPage tabPage3;
        private SplitContainer splitContainer2;
        private Label labelForRadixHEX;
        private Label labelForRadixDEC;
        private Label labelForRadixBIN;
        private TextBox textBoxForRadixHEX;
        private TextBox textBoxForRadixDEC;
        private TextBox textBoxForRadixBIN;
        private ComboBox comboBoxForTransSelect;
        private TextBox textBoxForTransRes;
        private Label labelForTransOut;
        private TextBox textBoxForTransData;
        private Button buttonForTransStart;
        private Label labelForTransIn;
        private ToolStripMenuItem ToolStripMenuItemForNote;
        private Label labelFor配套开发板;
        private PictureBox pictureBoxFor配套开发板;
        private TabPage tabPage4;
        private TextBox textBoxForSetPid;
        private Label labelForSetMac;
        private TextBox textBoxForSetMac;
        private ToolStripMenuItem ToolStripMenuItemForLatestVersion;
        private TextBox textBoxForSetFver;
        private Label labelForSetFver;
        private Button buttonForSetAuthInfo;
        private Label labelForSetKey;
        private Label labelForSetDid;
        private TextBox textBoxForSetKey;
        private TextBox textBoxForSetDid;
        private Label labelForSetPid;
        private Button buttonForSetVersion;
        private Label labelForSetHver;
        private TextBox textBoxForSetHver;
        private PictureBox pictureBoxForFittingOpenMeth;
        private PictureBox pictureBoxForFittingLock;
        private PictureBox pictureBoxForFittingBt;
        private Button buttonForFittingSendData;
        private ComboBox comboBoxForFittingCmd1;
        private ComboBox comboBoxForFittingCmd2;
        private ComboBox comboBoxForFittingCmd3;
        private Button buttonForSetPid;
        private TextBox textBoxForSetConnInterval;
        private TextBox textBoxForSetAdvInterval;
        private Button buttonForSetConnInterval;
        private Button buttonForSetAdvInterval;
        private TextBox textBoxForDpReportWithTimeStamp;
        private TextBox textBoxForDpReport;
        private Button buttonForDpReport;
        private Button buttonForDpReportWithTimeStamp;
        private Button buttonForRestoreFactory;
    }
}
