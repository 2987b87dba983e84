/*
 * Runs the main window of a serial-port simulator for a BLE lock board: it opens the chosen port,
 * sends command frames and reacts to what comes back. Frames for the lock and accessory tabs are
 * built by txCmd_send and txFittingCmd_send from three cascading combo boxes, whose texts map to
 * hex through OrderedDictionary tables; the test tab builds frames in uartCmd_Send, which adds a
 * checksum. Every send goes through com_DataSend or com_DataSendWithCheckSum, which write to Com,
 * update the Tx counter and append to Log.txt. com_DataReceived runs on the serial thread and
 * hands data to the UI thread: on the test tab it parses 66 AA 80 frames into rxCmd2_Handler, and
 * elsewhere it passes raw text to rxCmd_Handler. Port settings and menu choices persist in the
 * executable's appSettings, and MainForm_Load must read them before opening the port and filling
 * the tables.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Configuration;
using System.Diagnostics;
using System.IO;
using System.IO.Ports;
using System.Linq;
using System.Media;
using System.Speech.Synthesis;
using System.Threading;
using System.Threading.Tasks;
using System.Drawing;
using System.Windows.Forms;
using System.Management;

using Microsoft.Win32;

namespace @lock
{
    public partial class MainForm : Form
    {
        /// <summary>
        /// Names of WMI classes; MulGetHardwareInfo puts the member name straight into the query
        /// text, so each name must match a WMI class exactly. Only Win32_PnPEntity is queried.
        /// </summary>
        enum HardwareEnum
        {
            //硬件
            Win32_Processor, // CPU 处理器
            Win32_PhysicalMemory, // 物理内存条
            Win32_Keyboard, // 键盘
            Win32_PointingDevice, // 点输入设备，包括鼠标。
            Win32_FloppyDrive, // 软盘驱动器
            Win32_DiskDrive, // 硬盘驱动器
            Win32_CDROMDrive, // 光盘驱动器
            Win32_BaseBoard, // 主板
            Win32_BIOS, // BIOS 芯片
            Win32_ParallelPort, // 并口
            Win32_SerialPort, // 串口
            Win32_SerialPortConfiguration, // 串口配置
            Win32_SoundDevice, // 多媒体设置，一般指声卡。
            Win32_SystemSlot, // 主板插槽 (ISA & PCI & AGP)
            Win32_USBController, // USB 控制器
            Win32_NetworkAdapter, // 网络适配器
            Win32_NetworkAdapterConfiguration, // 网络适配器设置
            Win32_Printer, // 打印机
            Win32_PrinterConfiguration, // 打印机设置
            Win32_PrintJob, // 打印机任务
            Win32_TCPIPPrinterPort, // 打印机端口
            Win32_POTSModem, // MODEM
            Win32_POTSModemToSerialPort, // MODEM 端口
            Win32_DesktopMonitor, // 显示器
            Win32_DisplayConfiguration, // 显卡
            Win32_DisplayControllerConfiguration, // 显卡设置
            Win32_VideoController, // 显卡细节。
            Win32_VideoSettings, // 显卡支持的显示模式。

            //操作系统
            Win32_TimeZone, // 时区
            Win32_SystemDriver, // 驱动程序
            Win32_DiskPartition, // 磁盘分区
            Win32_LogicalDisk, // 逻辑磁盘
            Win32_LogicalDiskToPartition, // 逻辑磁盘所在分区及始末位置。
            Win32_LogicalMemoryConfiguration, // 逻辑内存配置
            Win32_PageFile, // 系统页文件信息
            Win32_PageFileSetting, // 页文件设置
            Win32_BootConfiguration, // 系统启动配置
            Win32_ComputerSystem, // 计算机信息简要
            Win32_OperatingSystem, // 操作系统信息
            Win32_StartupCommand, // 系统自动启动程序
            Win32_Service, // 系统安装的服务
            Win32_Group, // 系统管理组
            Win32_GroupUser, // 系统组帐号
            Win32_UserAccount, // 用户帐号
            Win32_Process, // 系统进程
            Win32_Thread, // 系统线程
            Win32_Share, // 共享
            Win32_NetworkClient, // 已安装的网络客户端
            Win32_NetworkProtocol,

            /// <summary>
            /// Queried by com_GetExplain. Its Name values that contain "(COM", such as "Device
            /// (COM3)", become the entries of the port list.
            /// </summary>
            Win32_PnPEntity, // 所有在设备管理器中显示的硬件
        }

        /// <summary>
        /// Holds one private byte and exposes no members, so nothing outside it can read or set the
        /// field.
        /// </summary>
        private struct books
        {
            private byte evt;
        }

        //  定义门锁支持的指令集
        private const int WR_BSC_OPEN_METH_CREATE = 0x01; //!< 传输层命令，一键添加开锁方式，用例：205、206
        private const int WR_BSC_OPEN_METH_DELETE = 0x02; //!< 传输层命令，删除一个存在的开锁方式，用例：101、202、301
        private const int WR_BSC_OPEN_METH_MODIFY = 0x03; //!< 传输层命令，修改一个已存在的开锁方式，用例：207、208
        private const int WR_BSC_OPEN_METH_FREEZE = 0x04; //!< 传输层命令，冻结开锁方式，用例：209
        private const int WR_BSC_OPEN_METH_UNFREEZE = 0x05; //!< 传输层命令，解冻开锁方式，用例：210
        private const int OW_BSC_OPEN_WITH_BT = 0x06; //!< 传输层命令，通知门锁远程蓝牙开锁，用例：502
        private const int OR_BSC_OPEN_WITH_BT_REPORT = 0x07; //!< 传输层命令，通知App当前蓝牙开锁的结果，用例：504
        private const int OR_STS_BATTERY_PERCENT = 0x08; //!< 剩余电量(带百分号)，用例：601
        private const int OR_STS_BATTERY_POSITION = 0x09; //!< 剩余电量档位，0：0%-35%，1：36%-70%，2：71%-100% ，用例：603
        private const int OR_STS_CHILD_LOCK = 0x0A; //!< 儿童锁状态，0：关，1：开，用例：604
        private const int OR_STS_ANTI_LOCK = 0x0B; //!< 反锁状态（No：0x00，Yes：0x01），用例：605
        private const int OR_LOG_OPEN_WITH_FINGER = 0x0C; //!< 指纹开锁记录（状态/id），用例：606
        private const int OR_LOG_OPEN_WITH_PW = 0x0D; //!< 密码开锁记录（状态/id），用例：607
        private const int OR_LOG_OPEN_WITH_DYNAMIC_PW = 0x0E; //!< 动态密码开锁记录（状态/id），用例：608
        private const int OR_LOG_OPEN_WITH_CARD = 0x0F; //!< 门卡开锁记录（状态/id），用例：609
        private const int OR_LOG_OPEN_WITH_KEY = 0x10; //!< 机械钥匙开锁记录，用例：610
        private const int OR_LOG_DOOR_STATE = 0x11; //!< 门开合状态（状态取值类型：值枚举类型：初始：0x00，开门：0x01，关门：0x02，每次上电都是初始状态），用例：613
        private const int OR_LOG_OPEN_INSIDE = 0x12; //!< 门内开门记录（状态），用例：614
        private const int OR_LOG_OPEN_WITH_BT = 0x13; //!< 蓝牙开门记录（状态），用例：615
        private const int OR_RFU_DOOR_OPENED = 0x14; //!< 【暂时没用到】 门已开(更新状态)，用例：505
        private const int OR_LOG_ALARM_REASON = 0x15; //!< 报警记录，值-1：冰原假锁，值0：错误超过限制，值1：门未关，值2：锁未弹出，值3：锁震动，值4：锁被撬，值5：钥匙插入，值6：低温，值7：高温 ，用例：616
        private const int OR_LOG_ALARM_HIJACK = 0x16; //!< 胁迫报警记录（状态/id），用例：617
        private const int OR_RFU_ALARM_LOW_POWER = 0x17; //!< 【暂时没用到】 低电量报警，用例：506
        private const int OR_STS_DOORBELL_RING = 0x18; //!< 门铃提示状态，用例：618
        private const int WR_SET_MESSAGE_SWITCH = 0x19; //!< 祝福语开关，用例：508
        private const int WR_SET_DOOR_BELL = 0x1A; //!< 门铃设置，用例：509
        private const int WR_SET_LOCK_VOLUME = 0x1B; //!< 门锁音量，0：静音，65：100%，用例：510
        private const int WR_SET_LOCK_LANGUAGE = 0x1C; //!< 门锁语言，用例：511
        private const int WR_SET_WELCOME_WORDS = 0x1D; //!< 门锁欢迎词设置（可以为中文，324E3230202000「N20」），用例：512
        private const int WR_SET_KEY_TONE = 0x1E; //!< 按键音量，0：静音，65：100%，用例：513
        private const int WR_SET_NAVIGATE_VOLUME = 0x1F; //!< 本地导航音量，0：静音，65：100%，用例：514
        private const int WR_STS_REVERSE_LOCK = 0x20; //!< 反锁开关，0x00：关，0x01：开 ，用例：604
        private const int WR_SET_AUTO_LOCK_SWITCH = 0x21; //!< 自动落锁开关，用例：516
        private const int WR_SET_COMBINE_LOCK = 0x22; //!< 组合开锁开关，用例：517
        private const int WR_BSC_OPEN_METH_SYNC = 0x23; //!< 传输层命令，开锁方式同步（已经废弃），用例：301
        private const int WR_SET_TIMER_LOCK = 0x24; //!< 定时开锁，用例：519
        private const int WR_SET_TIMER_AUTO_LOCK = 0x25; //!< 定时自动上锁，用例：520
        private const int WR_SET_FINGER_NUM = 0x26; //!< 指纹添加次数，用例：521
        private const int OR_LOG_OPEN_WITH_FACE = 0x27; //!< 人脸开锁记录（状态/id），用例：622
        private const int OR_STS_DOOR_STATE = 0x28; //!< 门开合状态（值0：门状态位无效，值1：开门，值2：关门），用例：624
        private const int OR_LOG_OPEN_WITH_EYE = 0x29; //!< 虹膜开锁记录，用例：624
        private const int OR_LOG_OPEN_WITH_PALM_PRINT = 0x2A; //!< 掌纹开锁记录，用例：625
        private const int OR_LOG_OPEN_WITH_FINGER_VEIN = 0x2B; //!< 指静脉开锁记录，用例：626
        private const int OR_STS_AUTH_LOCK_OUTTIME = 0x2D; //!< 【暂时没用到】 门外自动弹锁状态，用例：524
        private const int WR_SET_HAND_LOCK = 0x2E; //!< 设置手动开锁开关，用例：528
        private const int OR_STS_LOCK_STATE = 0x2F; //!< 锁合状态，用例：619
        private const int WR_SET_MOTOR_DIRECTION = 0x30; //!< 设置电机转动方向，用例：527
        private const int WR_SET_USER_FREEZE = 0x31; //!< 传输层命令，冻结用户，用例：529
        private const int WR_SET_USER_UNFREEZE = 0x32; //!< 传输层命令，解冻用户，用例：530
        private const int WR_BSC_TEMP_PW_CREAT = 0x33; //!< 创建临时密码，用例：801
        private const int WR_BSC_TEMP_PW_DELETE = 0x34; //!< 删除临时密码，用例：802
        private const int WR_BSC_TEMP_PW_MODIFY = 0x35; //!< 修改临时密码，用例：803
        private const int WR_BSC_OPEN_METH_SYNC_NEW = 0x36; //!< 传输层命令，开锁方式同步（新协议），用例：806
        private const int OR_LOG_OPEN_WITH_TMP_PWD = 0x37; //!< 临时密码开锁记录，用例：627
        private const int WR_SET_MOTOR_TORQUE = 0x38; //!< 设置电机扭矩，用例：628
        private const int OR_LOG_OPEN_WITH_COMBINE = 0x39; //!< 暂时没用到] 组合开锁，用例：629
        private const int WR_SET_AWAYHOME_ARMING_SWITCH = 0x3A; //!< 设置离家布防开关，用例：807
        private const int WR_BSC_GUIDE_PAGE = 0x3B; //!< 配网指引页，0：手机蓝牙添加，1：门锁指纹添加，2：智能产品蓝牙添加，3：产品 protocol_addition_guide_page   Reference：766
        private const int WR_BSC_OPEN_WITH_NOPWD_REMOTE_SETKEY = 0x3C; //!< 传输层命令，设置远程设定开锁方式密钥，用例：105
        private const int WR_BSC_OPEN_WITH_NOPWD_REMOTE = 0x3D; //!< 传输层命令，使能500序列30秒可免密码远程开锁，序列500固定为0，用例：105
        private const int OR_LOG_OPEN_WITH_REMOTE_PHONE = 0x3E; //!< 远程开锁记录（状态/id），用例：630
        private const int OR_LOG_OPEN_WITH_REMOTE_VOICE = 0x3F; //!< 【暂时没用到】 远程开锁记录（状态/id），用例：631
        private const int WR_BSC_SET_T0 = 0x40; //!< 设置T0时间，用例：804
        private const int OR_LOG_ALARM_OFFLINE_PWD_CLEAR_SINGLE = 0x41; //!< 【暂时没用到】 离线密码清空单条，用例：632
        private const int OR_LOG_ALARM_OFFLINE_PWD_CLEAR_ALL = 0x42; //!< 【暂时没用到】 离线密码清空所有，用例：633
        private const int OR_LOG_OPEN_WITH_OFFLINE_PWD = 0x43; //!< 离线密码开锁记录（状态/id），用例：634
        private const int OR_BSC_GET_OFFLINE_RECORD = 0x45; //!< ，用例：903
        private const int WR_BSC_SET_MASTER_SRAND_NUM = 0x46; //!< 传输层命令，设置主机随机数，用例：106
        private const int WR_BSC_OPEN_WITH_MASTER = 0x47; //!< 传输层命令，通知从机可以免密开锁，用例：107
        private const int OR_LOG_OPEN_WITH_COMMON = 0x48; //!< 【暂时没用到】 公共密码开锁记录，用例：635
        private const int WR_BSC_OPEN_WITH_REMOTE_SETKEY = 0x49; //!< 传输层命令，设置远程开锁方式的授权密钥 --  用例：106

        //  变量初始化
        private ulong g_counterForRxData = 0; //Rx数据计数
        /// <summary>
        /// Counts bytes written. Code 2 adds to it on every send (without the checksum byte on the
        /// test tab), and code 20 from the clear-log menu zeroes it.
        /// </summary>
        private ulong g_counterForTxData = 0; //Tx数据计数
        /// <summary>
        /// Shared by the three log methods. Each one reassigns it and closes it before returning,
        /// so no handle stays open between calls.
        /// </summary>
        private FileStream fs; //为Log文件声明串流变量
        /// <summary>
        /// Scratch area that the DP parser clears to zero before each DP it handles.
        /// </summary>
        private byte[] g_dp_rsp = new byte[256];
        /// <summary>
        /// Value 0b111 lets any radix box convert. While one box converts, the flag keeps only that
        /// box's bit, so the TextChanged events raised by writing the other two boxes find their
        /// bits clear and do not convert back.
        /// </summary>
        private UInt16 g_EventFlag = 0b111; //g_EventFlag由3位组成，标志在第一位【bit0】代表A值标志，第二位【bit1】代表B值标志，第三位【bit2】代表C值标志
        /// <summary>
        /// Same bit layout as g_EventFlag above, but it guards the space-formatting pass,
        /// which rewrites the box's own Text and would otherwise run TextChanged again.
        /// </summary>
        private UInt16 g_SpaceFlag = 0b111; //g_SpaceFlag由3位组成，标志在第一位【bit0】代表A值标志，第二位【bit1】代表B值标志，第三位【bit2】代表C值标志
        /// <summary>
        /// Five header bytes that start every lock and accessory frame; the trailing space
        /// separates them from the length byte. com_DataSend skips exactly these bytes and the
        /// length byte when it shows the frame in the status bar.
        /// </summary>
        private string txCmdHead = "66 AA 00 F1 00 "; //创建串口指令头串

        //  数据初始化
        private OrderedDictionary txCmd1 = new OrderedDictionary(); //创建txCmd1散列表
        /// <summary>
        /// Maps second-level text to an array of third-level texts. A text with no entry looks up
        /// as null and leaves the third box empty.
        /// </summary>
        private OrderedDictionary txCmd2 = new OrderedDictionary(); //创建txCmd2散列表
        /// <summary>
        /// Maps every menu text on the lock tab to the hex bytes it adds to a frame. Add throws on
        /// a repeated key, so each text has one value, though values repeat.
        /// </summary>
        private OrderedDictionary textAndCmd = new OrderedDictionary(); //创建textAndCmd散列表
        /// <summary>
        /// Accessory-tab counterparts of the three lock-tab tables. Shared texts often map to
        /// different bytes here.
        /// </summary>
        private OrderedDictionary txFittingCmd1 = new OrderedDictionary(); //创建txFittingCmd1散列表
        private OrderedDictionary txFittingCmd2 = new OrderedDictionary(); //创建txFittingCmd2散列表
        private OrderedDictionary textAndFittingCmd = new OrderedDictionary(); //创建textAndFittingCmd散列表

        //  声音初始化
        private SpeechSynthesizer voice = new SpeechSynthesizer(); //创建语音合成器

        //  接受数据初始化
        private byte[] rxBuffer = new byte[256];


        /// <summary>
        /// InitializeComponent creates the controls and wires their events. Settings, the port and
        /// the command tables wait for the Load event.
        /// </summary>
        public MainForm()
        {
            InitializeComponent();
        }

    /*==============================================================================
                                窗体初始化令
    ==============================================================================*/
        #region //窗体初始化令
        private void MainForm_Load(object sender, EventArgs e)
        {
            // my_Init runs first so that the port name is known before com_Open reads
            // comboBoxForComSelect.Text, and config_init before it so that the port opens with the
            // saved baud rate, stop bits, parity and data bits.
            my_Init();
            config_init();
            // If no usable port is selected, com_Open shows a message, and Load goes on to fill
            // the tables anyway.
            com_Open();

            // txCmd_init sets comboBoxForCmd1.SelectedIndex, which raises SelectedIndexChanged and
            // fills the second and third boxes. For that reason each method fills its tables
            // before it fills its first combo box.
            txCmd_init();
            txFittingCmd_init();

            // Index 0 selects StringToHex for the converter button.
            comboBoxForTransSelect.SelectedIndex = 0;
            // Index 1 is tabPage2, the accessory tab. rxCmd_Handler switches tabs later when the
            // board reports that it has started.
            tabControl1.SelectedIndex = 1; //设置初始界面为“开锁模拟界面”
        }
        #endregion


    /*==============================================================================
                               定时器Timer1响应
    ==============================================================================*/
        #region //定时器Timer1响应
        private void timer1_Tick(object sender, EventArgs e)
        {
            // Code 4 rewrites the clock label; the designer sets the interval to 1000 ms.
            my_SetToolStripStatusLabel(4, 0); //修改业务窗口，时间栏
            // Polling once a second keeps the button in step when the port closes by any route
            // other than com_Close.
            if(Com.IsOpen) //若串口已打开则更改“开关串口按键”的界面
            {
                buttonForComSwitch.Text = "关闭串口";
                buttonForComSwitch.Image = global::@lock.Properties.Resources.打开串口;
            }
            else
            {
                buttonForComSwitch.Text = "打开串口";
                buttonForComSwitch.Image = global::@lock.Properties.Resources.关闭串口;
                // Runs on every tick that finds the port closed, including ticks before the port
                // was ever opened.
                Com.Dispose();//释放资源
            }
        }
        #endregion


    /*==============================================================================
                                串口改变响应
    ==============================================================================*/
        #region //串口改变响应
        private void comboBoxForComSelect_Click(object sender, EventArgs e)
        {
            // Rebuilds the list on every click, so ports that appear after start-up are listed.
            // The items are full device descriptions, not port names.
            com_GetExplain(); //获取存在的串口
        }

        /// <summary>
        /// SelectionChangeCommitted fires only when the user picks an item, not when code sets
        /// SelectedIndex, so the reassignment below does not enter this handler again.
        /// </summary>
        private void comboBoxForComSelect_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // PortName cannot change while the port is open, so the port is closed first. com_Open
            // at the end reopens it under the new name.
            if (Com.IsOpen)
            {
                com_Close();
            }

            // Turns the chosen description into the bare name, for example "Device (COM3)" into
            // "COM3", and saves it under the key "Com" that my_Init reads.
            comboBoxForComSelect.Text = com_Filter(comboBoxForComSelect.SelectedItem.ToString());
            config_set("Com", comboBoxForComSelect.Text); // 保存设置

            //  实则是修改项目，然后删除原来项目
            int index = comboBoxForComSelect.SelectedIndex;
            // oldStr holds the bare name, which replaces the description at the same index so the
            // list shows the name. SelectedIndex is set again because removing the selected item
            // clears the selection.
            string oldStr = comboBoxForComSelect.Text;
            comboBoxForComSelect.Items.RemoveAt(index);
            comboBoxForComSelect.Items.Insert(index, oldStr);
            comboBoxForComSelect.SelectedIndex = index;//设置当前项为当前修改项（该赋值在10.12前，不能去掉，否则串口显示异常）

            com_Open();
        }
        #endregion


    /*==============================================================================
                                波特率相关响应
    ==============================================================================*/
        #region //波特率相关响应
        private void comboBoxForBaudRate_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Baud rate is the only setting whose handler reopens the port, and only if it was
            // open, so a change applies at once. Stop bits, data bits and parity wait for the next
            // com_Open.
            bool isComOpen = false;
            if (Com.IsOpen)
            {
                isComOpen = true;
                com_Close();
            }

            ComboBox comSelect = (ComboBox)sender;
            // Saved under the control's name, which is the key config_init reads at start-up.
            config_set("comboBoxForBaudRate", comSelect.Text); // 保存设置

            if (isComOpen)
            {
                com_Open();
            }
        }
        #endregion


    /*==============================================================================
                                 停止位响应
    ==============================================================================*/
        #region //停止位响应
        private void comboBoxForStopBit_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Saved only. The open port keeps its old stop bits until com_Open runs again.
            ComboBox comSelect = (ComboBox)sender;
            config_set("comboBoxForStopBit", comSelect.Text); // 保存设置
        }
        #endregion


    /*==============================================================================
                                数据位相关响应
    ==============================================================================*/
        #region //数据位相关响应
        private void comboBoxForDataBit_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Saved only. The new value takes effect at the next com_Open.
            ComboBox comSelect = (ComboBox)sender;
            config_set("comboBoxForDataBit", comSelect.Text); // 保存设置
        }
        #endregion


    /*==============================================================================
                                奇偶校验相关响应
    ==============================================================================*/
        #region //奇偶校验相关响应
        private void comboBoxForParityCheck_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Saved as the displayed Chinese label, which com_Open maps to a Parity value.
            ComboBox comSelect = (ComboBox)sender;
            config_set("comboBoxForParityCheck", comSelect.Text); // 保存设置
        }
        #endregion


    /*==============================================================================
                                 串口开关相关响应
    ==============================================================================*/
        #region //串口开关相关响应
        private void buttonForComSwitch_Click(object sender, EventArgs e)
        {
            // Toggles on the live port state, not on the button text.
            if (Com.IsOpen == false)
            {
                com_Open();
            }
            else
            {
                com_Close();
            }
        }
        #endregion


    /*==============================================================================
                                1级菜单相关响应
    ==============================================================================*/
        #region //1级菜单相关响应
        private void ToolStripMenuItemForClearLog_Click(object sender, EventArgs e)
        {
            // Empties Log.txt and zeroes both counters. The file itself stays in place.
            log_clear();
            my_SetToolStripStatusLabel(20, 0);
            my_SetToolStripStatusLabel(30, 0);
        } 

        private void ToolStripMenuItemForOpenLogDirection_Click(object sender, EventArgs e)
        {
            log_openDirection();
        }

        private void ToolStripMenuItemForComSetting_Click(object sender, EventArgs e)
        {
            // Hides or shows the port-settings panel. The state is stored as the text "true" or
            // "false", and config_init compares it with "true".
            splitContainer1.Panel1Collapsed = !(splitContainer1.Panel1Collapsed);

            if (splitContainer1.Panel1Collapsed)
            {
                config_set("ToolStripMenuItemForComSetting", "true");
            }
            else
            {
                config_set("ToolStripMenuItemForComSetting", "false");
            }
        }

        private void ToolStripComboBoxForSoundSwitch_SelectedIndexChanged(object sender, EventArgs e)
        {
            ToolStripComboBox toolStripComboBox = (ToolStripComboBox)sender;

            // my_PlaySound and lock_Speak compare the live text with "打开声音", so only that exact
            // text turns sound on.
            config_set("ToolStripComboBoxForSoundSwitch", toolStripComboBox.Text);
        }

        private void ToolStripMenuItemForRestoreFactory_Click(object sender, EventArgs e)
        {
            // Sends the same bytes txCmd_send builds for the first-level item 恢复出厂设置: the header,
            // length 01, data 20 and the closing 00.
            com_DataSend("66 AA 00 F1 00 01 20 00");
        }

        /// <summary>
        /// Passing a web address to Process.Start lets the shell open it in the default browser.
        /// This depends on UseShellExecute being true, which is the .NET Framework default.
        /// </summary>
        private void ToolStripMenuItemForTuyable锁类dp点规范_Click(object sender, EventArgs e)
        {
            //启动默认浏览器并打开链接
            Process.Start("https://docs.tuya.com/zh/iot/smart-product-solution/product-solution-lock/product-solution-lock-ble/ble?id=K9ow3vcpn71ua");
        }

        private void ToolStripMenuItemForTuyable锁配件dp点规范_Click(object sender, EventArgs e)
        {
            Process.Start("https://docs.tuya.com/zh/iot/smart-product-solution/product-solution-lock/product-solution-lock-ble/title?id=K9nmje3twsy7n");
        }

        private void ToolStripMenuItemForLatestVersion_Click(object sender, EventArgs e)
        {
            Process.Start("https://lock-simulator.example/releases");
        }

    #region //二级菜单相关响应
        /// <summary>
        /// Started by file name through the shell, which looks the name up on the system path.
        /// </summary>
        private void ToolStripMenuItemForCalculater_Click(object sender, EventArgs e)
        {
            ProcessStartInfo Info =
                new ProcessStartInfo()
                {
                    FileName = "calc.exe "
                };
            Process.Start(Info);
        }

        private void ToolStripMenuItemForNote_Click(object sender, EventArgs e)
        {
            ProcessStartInfo Info =
                new ProcessStartInfo()
                {
                    FileName = "notepad.exe "
                };

            Process.Start(Info);
        }
    #endregion
        #endregion


    /*==============================================================================
                                BLE指令菜单的相关响应
    ==============================================================================*/
        #region //BLE指令菜单的相关响应
        private void comboBoxForCmd1_DrawItem(object sender, DrawItemEventArgs e)
        {
            // The boxes are owner-drawn (DrawMode OwnerDrawVariable), so each item is painted
            // here, and Index is -1 when there is no item to draw. The text is drawn 3 pixels
            // below the top of its bounds. The other five DrawItem handlers below do the same for
            // their own boxes.
            if (e.Index < 0) return; // 如果没有背景 返回
            e.DrawBackground();
            e.DrawFocusRectangle();
            e.Graphics.DrawString(comboBoxForCmd1.Items[e.Index].ToString(), e.Font, new SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y+3);
        }

        private void comboBoxForCmd2_DrawItem(object sender, DrawItemEventArgs e)
        {
            if (e.Index < 0) return; // 如果没有背景 返回
            e.DrawBackground();
            e.DrawFocusRectangle();
            e.Graphics.DrawString(comboBoxForCmd2.Items[e.Index].ToString(), e.Font, new SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y+3);
        }

        private void comboBoxForCmd3_DrawItem(object sender, DrawItemEventArgs e)
        {
            if (e.Index < 0) return; // 如果没有背景 返回
            e.DrawBackground();
            e.DrawFocusRectangle();
            e.Graphics.DrawString(comboBoxForCmd3.Items[e.Index].ToString(), e.Font, new SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y+3);
        }

        private void buttonForSendData_Click(object sender, EventArgs e)
        {
            // Builds one lock-tab frame from the three boxes and sends it.
            txCmd_send();
        }
        #endregion


    /*==============================================================================
                                配件指令菜单的相关响应
    ==============================================================================*/
        #region //配件指令菜单的相关响应
        private void comboBoxForFittingCmd1_DrawItem(object sender, DrawItemEventArgs e)
        {
            if (e.Index < 0) return; // 如果没有背景 返回
            e.DrawBackground();
            e.DrawFocusRectangle();
            e.Graphics.DrawString(comboBoxForFittingCmd1.Items[e.Index].ToString(), e.Font, new SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y+3);
        }

        private void comboBoxForFittingCmd2_DrawItem(object sender, DrawItemEventArgs e)
        {
            if (e.Index < 0) return; // 如果没有背景 返回
            e.DrawBackground();
            e.DrawFocusRectangle();
            e.Graphics.DrawString(comboBoxForFittingCmd2.Items[e.Index].ToString(), e.Font, new SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y+3);
        }

        private void ComboBoxForFittingCmd3_DrawItem(object sender, DrawItemEventArgs e)
        {
            if (e.Index < 0) return; // 如果没有背景 返回
            e.DrawBackground();
            e.DrawFocusRectangle();
            e.Graphics.DrawString(comboBoxForFittingCmd3.Items[e.Index].ToString(), e.Font, new SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y+3);
        }

        private void buttonForFittingSendData_Click(object sender, EventArgs e)
        {
            // Builds one accessory-tab frame from the three boxes and sends it.
            txFittingCmd_send();
        }
        #endregion



        #region //comboBoxForCmd2输入方式事件

        private void ComboBoxForCmd2_TextChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// These prompt texts must exactly match keys in textAndCmd and the tests in txCmd_send.
        /// For them the third box becomes a free-text Simple box; for any other text it is a fixed
        /// list.
        /// </summary>
        private void ComboBoxForCmd2_SelectedValueChanged(object sender, EventArgs e)
        {
            //  需要手动输入时将第三级菜单改为可编辑
            if (comboBoxForCmd2.Text == "请在后面输入密码" ||
                    comboBoxForCmd2.Text == "请在后面输入9进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入8进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入7进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入6进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入5进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入4进制密码" ||
                    comboBoxForCmd2.Text == "请输入录入次数" ||
                    comboBoxForCmd2.Text == "请在后面输入DP")
            {
                comboBoxForCmd3.DropDownStyle = ComboBoxStyle.Simple;
            }
            else
            {
                comboBoxForCmd3.DropDownStyle = ComboBoxStyle.DropDownList;
            }
        }

        /// <summary>
        /// Same switch for the accessory tab, using the same prompt texts.
        /// </summary>
        private void ComboBoxForFittingCmd2_SelectedValueChanged(object sender, EventArgs e)
        {
            if (comboBoxForFittingCmd2.Text == "请在后面输入密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入9进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入8进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入7进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入6进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入5进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入4进制密码" ||
                    comboBoxForFittingCmd2.Text == "请输入录入次数" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入DP")
            {
                comboBoxForFittingCmd3.DropDownStyle = ComboBoxStyle.Simple;
            }
            else
            {
                comboBoxForFittingCmd3.DropDownStyle = ComboBoxStyle.DropDownList;
            }
        }
        #endregion


    /*==============================================================================
                                 缺省菜单的相关响应
    ==============================================================================*/
        #region //缺省菜单的相关响应
        private void ButtonForSetPid_Click(object sender, EventArgs e)
        {
            // The PID must be typed as hex. StringToHexString keeps only hex digits, so "ab cd" is
            // sent as AB CD and any other character is dropped. This is command 01, and
            // rxCmd2_Handler expects a 9-byte reply.
            uartCmd_Send("01", FormatConvert.StringToHexString(textBoxForSetPid.Text));
        }
        private void ButtonForSetAuthInfo_Click(object sender, EventArgs e)
        {
            // The three fields are joined before filtering, so pairs are cut from the combined
            // digits: "123" followed by "4" gives 12 34. The reply for command 02 is expected to
            // be 61 bytes.
            uartCmd_Send("02", FormatConvert.StringToHexString(textBoxForSetMac.Text + textBoxForSetDid.Text + textBoxForSetKey.Text));
        }
        private void ButtonForSetVersion_Click(object sender, EventArgs e)
        {
            // Expects "major.minor". Without a dot, the minor part is 0.
            string[] fvers = textBoxForSetFver.Text.Split('.');
            string[] hvers = textBoxForSetHver.Text.Split('.');
            int number;
            // Every dot-separated part must parse, so an empty field fails. "1.2.3" passes, and
            // its third part is ignored.
            if (!fvers.Concat(hvers).All(part => int.TryParse(part, out number)))
            {
                MessageBox.Show("版本号必须是数字！");
                return;
            }
            // These parses cannot fail, because every part passed TryParse above.
            int f_ver0_value = FormatConvert.StringToInt(fvers[0]);
            int f_ver1_value = fvers.Length > 1 ? FormatConvert.StringToInt(fvers[1]) : 0;
            int h_ver0_value = FormatConvert.StringToInt(hvers[0]);
            int h_ver1_value = hvers.Length > 1 ? FormatConvert.StringToInt(hvers[1]) : 0;
            // Payload for command 03: 00 00, firmware major, firmware minor, 00 00, hardware
            // major, hardware minor, each masked to one byte. "1.2" and "3.4" give 00 00 01 02 00
            // 00 03 04.
            byte[] buf = new byte[8];
            buf[0] = 0x00;
            buf[1] = 0x00;
            buf[2] = (byte)(f_ver0_value & 0xff);
            buf[3] = (byte)(f_ver1_value & 0xff);
            buf[4] = 0x00;
            buf[5] = 0x00;
            buf[6] = (byte)(h_ver0_value & 0xff);
            buf[7] = (byte)(h_ver1_value & 0xff);
            // The 23-character text "00 00 01 02 00 00 03 04" is counted as 8 bytes by
            // uartCmd_Send.
            uartCmd_Send("03", FormatConvert.BytesToHexString(buf));
        }
        private void ButtonForSetAdvInterval_Click(object sender, EventArgs e)
        {
            int interval;
            // Empty or non-numeric text is rejected, and nothing is sent.
            if (!int.TryParse(textBoxForSetAdvInterval.Text, out interval))
            {
                MessageBox.Show("间隔必须是数字！");
                return;
            }
            // Two bytes, high byte first: 1000 becomes 03 E8. Only the low 16 bits survive, so
            // 65536 sends 00 00.
            byte[] buf = new byte[2];
            buf[0] = (byte)((interval>>8) & 0xff);
            buf[1] = (byte)((interval>>0) & 0xff);
            uartCmd_Send("04", FormatConvert.BytesToHexString(buf));
        }
        private void ButtonForSetConnInterval_Click(object sender, EventArgs e)
        {
            int interval;
            if (!int.TryParse(textBoxForSetConnInterval.Text, out interval))
            {
                MessageBox.Show("间隔必须是数字！");
                return;
            }
            // Same encoding as the advertising interval, sent as command 05.
            byte[] buf = new byte[2];
            buf[0] = (byte)((interval >> 8) & 0xff);
            buf[1] = (byte)((interval >> 0) & 0xff);
            uartCmd_Send("05", FormatConvert.BytesToHexString(buf));
        }
        private void ButtonForDpReport_Click(object sender, EventArgs e)
        {
            // The text is sent as typed. uartCmd_Send counts (length + 1) / 3 bytes, which matches
            // only when the text is two-digit bytes separated by single spaces, such as "01 01 01
            // 01" (11 characters, 4 bytes).
            uartCmd_Send("20", textBoxForDpReport.Text);
        }
        private void ButtonForDpReportWithTimeStamp_Click(object sender, EventArgs e)
        {
            // Same rule as the plain DP report, sent as command 21.
            uartCmd_Send("21", textBoxForDpReportWithTimeStamp.Text);
        }
        private void ButtonForRestoreFactory_Click(object sender, EventArgs e)
        {
            // One data byte 00 as command 30. The expected reply is 2 bytes with a zero status.
            uartCmd_Send("30", "00");
        }

        #endregion





        #region //loadfunction初始化
        /*==============================================================================
                                        loadfunction初始化
        ==============================================================================*/
        //方法说明：所有load函数在执行前都调用了my_Init();
        //方法简述：用以my函数的初始化
        private void my_Init()
        {
            //若config在配置文件中标记了串口名，则读出，若该串口存在则直接给PortName赋值
            comboBoxForComSelect.Text = config_get("Com");
            //若获取到串口名不为空且该串口号存在则执行类似于ComInit的操作，否则进行后续的获取串口和串口开关工作
            string portFromConfig = comboBoxForComSelect.Text;
            // A saved name is used only if that port exists now. config_get returns null when the
            // key is missing.
            if (portFromConfig != null && SerialPort.GetPortNames().Contains(portFromConfig))
            {
                Com.PortName = portFromConfig;
            }
            else if (com_GetExplain())//获取的不是已经存在的串口，则ProtName初始化为当前串口列表的第一个串口；若串口列表为空则直接跳过这个if
            {
                // Selecting index 0 puts the full description into Text, and com_Filter then
                // reduces it to the bare name.
                comboBoxForComSelect.SelectedIndex = 0;
                comboBoxForComSelect.Text = com_Filter(comboBoxForComSelect.Text);
                Com.PortName = comboBoxForComSelect.Text;
                config_set("Com", comboBoxForComSelect.Text); // 保存设置
            }
            //若串口已经打开，则修改“开关串口”按键的界面并将PortName初始化
            if (Com.IsOpen == true)
            {
                buttonForComSwitch.Text = "关闭串口";
                buttonForComSwitch.Image = global::@lock.Properties.Resources.打开串口;
            }
        }
        #endregion


        #region //界面（业务）处理模块
        /*==============================================================================
                                界面（业务）处理模块
        ==============================================================================*/
        //方法说明：
        //方法简述：2：累加发送计数；20：清零发送计数；3：累加接收计数；30：清零接收计数；4：刷新当前时间
        private void my_SetToolStripStatusLabel(int index, int length)
        {
            // length is used only by codes 2 and 3. Code 1 and any unknown code change nothing.
            switch (index)
            {
                case 1:
                    break;
                case 2:
                    g_counterForTxData += (ulong)length;
                    toolStripStatusLabelForTxCount.Text = " T：" + g_counterForTxData.ToString();
                    break;
                case 20:
                    g_counterForTxData = 0;
                    toolStripStatusLabelForTxCount.Text = " T：0";
                    break;
                case 3:
                    g_counterForRxData += (ulong)length;
                    toolStripStatusLabelForRXCount.Text = " R：" + g_counterForRxData.ToString();
                    break;
                case 30:
                    g_counterForRxData = 0;
                    toolStripStatusLabelForRXCount.Text = " R：0";
                    break;
                case 4:
                    // DateTime.Now is already local, so ToLocalTime leaves it unchanged. The
                    // format follows the current culture.
                    toolStripStatusLabelForCurrentTime.Text = " Now：" + DateTime.Now.ToLocalTime().ToString();
                    break;
                default:
                    break;
            }
        }
        //my_SetToolStripStatusLabelForNotify修改当前状态
        private void my_SetNotify(string str)
        {
            // The leading space keeps the text off the label's left border.
            toolStripStatusLabelForNotify.Text = " " + str;
        }
        //
        private void my_PlaySound(Stream soundStream)
        {
            // Each call builds its own player. Play returns at once and the sound plays in the
            // background.
            if (toolStripComboBoxForSoundSwitch.Text == "打开声音") //根据设置播放声音
            {
                SoundPlayer myplayer = new SoundPlayer();
                myplayer.Stream = soundStream;
                myplayer.Load();
                myplayer.Play();
            }
        }
        //
        private void txCmd_send()
        {
            // Frame layout: the five header bytes, one length byte, the data from up to three
            // boxes, then 00. Each piece counts (length + 1) / 3 bytes, which is its number of
            // space-separated pairs. For 状态显示, 电量档位, 档位-中 the pieces are 0E, 09 00 00 00 and 01,
            // the length is 6, and the bytes sent are 66 AA 00 F1 00 06 0E 09 00 00 00 01 00.
            String txStr1 = null;
            String txStr2 = null;
            String txStr3 = null;
            // A one-byte array so that BytesToHexString can render it. An empty piece, such as the
            // "" of a prompt, adds (0 + 1) / 3 = 0.
            Byte[] cmd_data_length = new byte[1];

            // An empty Text adds nothing. After start-up the first box keeps a selection unless a
            // saved value matched no item.
            if (comboBoxForCmd1.Text != "")
            {
                // A text missing from textAndCmd looks up as null, and calling ToString on it
                // throws. Every item the three boxes list has an entry.
                txStr1 = textAndCmd[comboBoxForCmd1.Text].ToString();
                cmd_data_length[0] += (byte)((txStr1.Length + 1) / 3);
            }
            if (comboBoxForCmd2.Text != "")
            {
                txStr2 = textAndCmd[comboBoxForCmd2.Text].ToString();
                cmd_data_length[0] += (byte)((txStr2.Length + 1) / 3);
            }
            if (comboBoxForCmd3.Text != "")
            {
                // Decimal password: "1234" is 0x4D2, sent as one byte per hex digit, 04 0D 02 (3
                // bytes). Non-numeric text makes Convert.ToInt32 throw, and nothing here catches
                // it.
                if (comboBoxForCmd2.Text == "请在后面输入密码")
                {
                    txStr3 = FormatConvert.DecStringToHexString(comboBoxForCmd3.Text);
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else if (comboBoxForCmd2.Text == "请在后面输入4进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入5进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入6进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入7进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入8进制密码" ||
                    comboBoxForCmd2.Text == "请在后面输入9进制密码")
                {
                    // The text is still read as a decimal number. The base is sent only as the
                    // 04–09 byte that the second box already added.
                    txStr3 = FormatConvert.DecStringToHexString(comboBoxForCmd3.Text);
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else if (comboBoxForCmd2.Text == "请输入录入次数")
                {
                    int entry_count;
                    byte[] buf1 = new byte[1];
                    // The count is truncated to one byte.
                    if (!int.TryParse(comboBoxForCmd3.Text, out entry_count))
                    {
                        MessageBox.Show("录入次数必须是数字！");
                        return;
                    }
                    // For example, 300 becomes 0x2C. This byte follows the 10 byte that 请输入录入次数
                    // adds from the second box.
                    buf1[0] = (byte)entry_count;
                    txStr3 = FormatConvert.BytesToHexString(buf1);
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else if (comboBoxForCmd2.Text == "请在后面输入DP")
                {
                    // Typed DP bytes go in as written, and their spacing decides the counted
                    // length, as in uartCmd_Send.
                    txStr3 = comboBoxForCmd3.Text;
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else
                {
                    txStr3 = textAndCmd[comboBoxForCmd3.Text].ToString();
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
            }

            // Pieces are joined without separators. com_DataSend strips spaces and
            // HexStringToBytes filters, so only the hex digits matter.
            string txStr_return = txCmdHead + FormatConvert.BytesToHexString(cmd_data_length) + txStr1 + txStr2 + txStr3 + "00";
            com_DataSend(txStr_return);
        }
        //
        private void txFittingCmd_send()
        {
            // Same layout and rules as txCmd_send, but texts are looked up in textAndFittingCmd,
            // where for example 指纹开锁 is 35 rather than 0C.
            String txStr1 = null;
            String txStr2 = null;
            String txStr3 = null;
            Byte[] cmd_data_length = new byte[1];

            if (comboBoxForFittingCmd1.Text != "")
            {
                txStr1 = textAndFittingCmd[comboBoxForFittingCmd1.Text].ToString();
                cmd_data_length[0] += (byte)((txStr1.Length + 1) / 3);
            }
            if (comboBoxForFittingCmd2.Text != "")
            {
                txStr2 = textAndFittingCmd[comboBoxForFittingCmd2.Text].ToString();
                cmd_data_length[0] += (byte)((txStr2.Length + 1) / 3);
            }
            if (comboBoxForFittingCmd3.Text != "")
            {
                if (comboBoxForFittingCmd2.Text == "请在后面输入密码")
                {
                    txStr3 = FormatConvert.DecStringToHexString(comboBoxForFittingCmd3.Text);
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else if (comboBoxForFittingCmd2.Text == "请在后面输入4进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入5进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入6进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入7进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入8进制密码" ||
                    comboBoxForFittingCmd2.Text == "请在后面输入9进制密码")
                {
                    txStr3 = FormatConvert.DecStringToHexString(comboBoxForFittingCmd3.Text);
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else if (comboBoxForFittingCmd2.Text == "请输入录入次数")
                {
                    int entry_count;
                    byte[] buf1 = new byte[1];
                    if (!int.TryParse(comboBoxForFittingCmd3.Text, out entry_count))
                    {
                        MessageBox.Show("录入次数必须是数字！");
                        return;
                    }
                    buf1[0] = (byte)entry_count;
                    txStr3 = FormatConvert.BytesToHexString(buf1);
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else if (comboBoxForFittingCmd2.Text == "请在后面输入DP")
                {
                    txStr3 = comboBoxForFittingCmd3.Text;
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
                else
                {
                    txStr3 = textAndFittingCmd[comboBoxForFittingCmd3.Text].ToString();
                    cmd_data_length[0] += (byte)((txStr3.Length + 1) / 3);
                }
            }

            string txStr_return = txCmdHead + FormatConvert.BytesToHexString(cmd_data_length) + txStr1 + txStr2 + txStr3 + "00";
            com_DataSend(txStr_return);
        }
        #endregion


        #region //散列表初始化
        /*==============================================================================
                                散列表初始化
        ==============================================================================*/
        //散列表初始化
        private void txCmd_init()
        {
            //textAndCmd散列表存储文本和指令值
            textAndCmd.Add("密码", "00");
            // Every key must be unique or Add throws. Keys are display texts, and values are the
            // bytes a text adds, written as space-separated pairs.
            textAndCmd.Add("门卡", "01");
            textAndCmd.Add("指纹", "02");
            textAndCmd.Add("人脸", "03");
            textAndCmd.Add("掌纹", "11");
            textAndCmd.Add("指静脉", "12");
            textAndCmd.Add("开锁记录", "0C");
            textAndCmd.Add("报警记录", "0D");
            textAndCmd.Add("状态显示", "0E");
            textAndCmd.Add("动态密码", "0F");
            textAndCmd.Add("离线密码", "10");
            textAndCmd.Add("恢复出厂设置", "20");
            textAndCmd.Add("自动回复开关", "23");
            textAndCmd.Add("本地开锁方式", "24");
            textAndCmd.Add("主动上报", "30");
            textAndCmd.Add("寻找手机", "31");
            textAndCmd.Add("靠近解锁", "32");
            textAndCmd.Add("自定义DP", "21");
            textAndCmd.Add("自定义DP带时间戳", "22");

            // Second-level codes that follow the first-level byte: 密码 plus 添加完成 gives 00 01.
            textAndCmd.Add("自动添加开关", "00"); //只有主动上报自动添加时会用到
            textAndCmd.Add("录入中", "00");
            textAndCmd.Add("添加完成", "01");
            // Two bytes, followed by the reason byte picked in the third box: 指纹, 添加失败,
            // 失败原因-正在录入指纹 gives 02 02 00 07.
            textAndCmd.Add("添加失败", "02 00");

            // Each unlock-record value equals the OR_LOG_OPEN_* constant of the same kind, for
            // example 指纹开锁 0C and 门从内侧打开 12.
            textAndCmd.Add("指纹开锁", "0C");
            textAndCmd.Add("密码开锁", "0D");
            textAndCmd.Add("门卡开锁", "0F");
            textAndCmd.Add("机械钥匙开锁", "10");
            textAndCmd.Add("人脸开锁", "27");
            textAndCmd.Add("虹膜开锁", "29");
            textAndCmd.Add("掌纹开锁", "2A");
            textAndCmd.Add("指静脉开锁", "2B");
            textAndCmd.Add("临时密码开锁", "37");
            textAndCmd.Add("动态密码开锁", "0E");
            textAndCmd.Add("组合开锁", "39");
            textAndCmd.Add("蓝牙开锁", "13");
            textAndCmd.Add("远程手机开锁", "3E");
            textAndCmd.Add("远程语音开锁", "3F");
            textAndCmd.Add("门从内侧打开", "12");

            // Alarm reasons, numbered 00 to 0D in list order.
            textAndCmd.Add("指纹试错", "00");
            textAndCmd.Add("密码试错", "01");
            textAndCmd.Add("门卡试错", "02");
            textAndCmd.Add("人脸试错", "03");
            textAndCmd.Add("假锁", "04");
            textAndCmd.Add("高温", "05");
            textAndCmd.Add("超时未关门", "06");
            textAndCmd.Add("锁舌未弹出", "07");
            textAndCmd.Add("防撬", "08");
            textAndCmd.Add("钥匙插入", "09");
            textAndCmd.Add("低电", "0A");
            textAndCmd.Add("电量耗尽", "0B");
            textAndCmd.Add("震动", "0C");
            textAndCmd.Add("布防告警", "0D");

            // Status item code (an OR_STS_ or WR_STS_ constant, such as 08 for battery percent)
            // plus three zero bytes; the value byte comes from the third box. So 状态显示, 剩余电量百分比,
            // 百分比-50% sends 0E 08 00 00 00 32 as data.
            textAndCmd.Add("剩余电量百分比", "08 00 00 00");
            textAndCmd.Add("电量档位", "09 00 00 00");
            textAndCmd.Add("童锁状态", "0A 00 00 00");
            textAndCmd.Add("上提反锁状态", "0B 00 00 00");
            textAndCmd.Add("反锁状态", "20 00 00 00");
            textAndCmd.Add("门铃提醒", "18 00 00 00");
            textAndCmd.Add("门开合状态", "28 00 00 00");
            textAndCmd.Add("锁开合状态", "2F 00 00 00");

            textAndCmd.Add("固定值01", "01"); //实际不需要发送
            textAndCmd.Add("固定值02", "01");
            textAndCmd.Add("开始","01"); //实际不需要发送
            textAndCmd.Add("结束","02"); //实际不需要发送
            // Prompt texts. The two with "" add no bytes; the base prompts add 04 to 09, and the
            // count prompt adds 10 before the typed value.
            textAndCmd.Add("请在后面输入密码", "");
            textAndCmd.Add("请在后面输入DP", "");
            textAndCmd.Add("请输入录入次数", "10");
            textAndCmd.Add("请在后面输入4进制密码", "04");
            textAndCmd.Add("请在后面输入5进制密码", "05");
            textAndCmd.Add("请在后面输入6进制密码", "06");
            textAndCmd.Add("请在后面输入7进制密码", "07");
            textAndCmd.Add("请在后面输入8进制密码", "08");
            textAndCmd.Add("请在后面输入9进制密码", "09");
            textAndCmd.Add("自动添加开", "00");
            textAndCmd.Add("自动添加关", "01");

            textAndCmd.Add("失败原因-录入超时", "00");
            textAndCmd.Add("失败原因-录入失败","01");
            textAndCmd.Add("失败原因-重复录入", "02");
            textAndCmd.Add("失败原因-硬件id分配完", "03");
            textAndCmd.Add("失败原因-密码字段为非数字", "04");
            textAndCmd.Add("失败原因-密码长度错误", "05");
            textAndCmd.Add("失败原因-不支持的开锁方式", "06");
            textAndCmd.Add("失败原因-正在录入指纹", "07");
            textAndCmd.Add("失败原因-正在绑定门卡", "08");
            textAndCmd.Add("失败原因-正在绑定人脸", "09");
            textAndCmd.Add("失败原因-密码过于简单", "0A");
            textAndCmd.Add("失败原因-错误硬件id", "FE");

            textAndCmd.Add("录入正常-第1次", "00 01");
            textAndCmd.Add("录入正常-第2次", "00 02");
            textAndCmd.Add("录入正常-第3次", "00 03");
            textAndCmd.Add("录入正常-第4次", "00 04");
            textAndCmd.Add("录入正常-第5次", "00 05");
            textAndCmd.Add("录入正常-第6次", "00 06");
            textAndCmd.Add("录入正常-第7次", "00 07");
            textAndCmd.Add("录入正常-第8次", "00 08");
            textAndCmd.Add("录入正常-第9次", "00 09");
            textAndCmd.Add("录入正常-第10次", "00 0A");
            textAndCmd.Add("录入正常-第11次", "00 0B");
            textAndCmd.Add("录入正常-第12次", "00 0C");
            textAndCmd.Add("录入正常-第13次", "00 0D");
            textAndCmd.Add("录入正常-第14次", "00 0E");
            textAndCmd.Add("录入正常-第15次", "00 0F");
            textAndCmd.Add("录入正常-第16次", "00 10");
            textAndCmd.Add("录入异常-第1次", "01 01");
            textAndCmd.Add("录入异常-第2次", "01 02");
            textAndCmd.Add("录入异常-第3次", "01 03");
            textAndCmd.Add("录入异常-第4次", "01 04");
            textAndCmd.Add("录入异常-第5次", "01 05");
            textAndCmd.Add("录入异常-第6次", "01 06");
            textAndCmd.Add("录入异常-第7次", "01 07");
            textAndCmd.Add("录入异常-第8次", "01 08");
            textAndCmd.Add("录入异常-第9次", "01 09");
            textAndCmd.Add("录入异常-第10次", "01 0A");
            textAndCmd.Add("录入异常-第11次", "01 0B");
            textAndCmd.Add("录入异常-第12次", "01 0C");
            textAndCmd.Add("录入异常-第13次", "01 0D");
            textAndCmd.Add("录入异常-第14次", "01 0E");
            textAndCmd.Add("录入异常-第15次", "01 0F");
            textAndCmd.Add("录入异常-第16次", "01 10");

            // The id in the text is decimal and the value is its hex form: 10 is 0A, 20 is 14, 51
            // is 33.
            textAndCmd.Add("硬件id-00", "00");
            textAndCmd.Add("硬件id-01", "01");
            textAndCmd.Add("硬件id-10", "0A");
            textAndCmd.Add("硬件id-11", "0B");
            textAndCmd.Add("硬件id-20", "14");
            textAndCmd.Add("硬件id-21", "15");
            textAndCmd.Add("硬件id-30", "1E");
            textAndCmd.Add("硬件id-31", "1F");
            textAndCmd.Add("硬件id-40", "28");
            textAndCmd.Add("硬件id-41", "29");
            textAndCmd.Add("硬件id-50", "32");
            textAndCmd.Add("硬件id-51", "33");

            // 50 and 100 written in hex.
            textAndCmd.Add("百分比-50%", "32");
            textAndCmd.Add("百分比-100%", "64");

            textAndCmd.Add("档位-高", "00");
            textAndCmd.Add("档位-中", "01");
            textAndCmd.Add("档位-低", "02");
            textAndCmd.Add("档位-掉电", "03");

            textAndCmd.Add("关", "00");
            textAndCmd.Add("开", "01");

            textAndCmd.Add("未上提反锁", "00");
            textAndCmd.Add("已上提反锁", "01");
            textAndCmd.Add("未反锁", "00");
            textAndCmd.Add("已反锁", "01");

            textAndCmd.Add("固定值00", "00");

            textAndCmd.Add("unknown", "00");
            textAndCmd.Add("open", "01");
            textAndCmd.Add("closed", "02");

            textAndCmd.Add("自动回复开", "00");
            textAndCmd.Add("自动回复关", "01");

            //txCmd1和txCmd2两个散列表联合起来使用是为实现两级菜单联动
            //comboBox1菜单
            txCmd1.Add("密码", new String[] { "自动添加开关", "添加完成", "添加失败" });
            txCmd1.Add("门卡", new String[] { "添加完成", "添加失败" });
            txCmd1.Add("指纹", new String[] { "录入中", "添加完成", "添加失败", "请输入录入次数" });
            txCmd1.Add("人脸", new String[] { "添加完成", "添加失败" });
            txCmd1.Add("掌纹", new String[] { "录入中", "添加完成", "添加失败", "请输入录入次数" });
            txCmd1.Add("指静脉", new String[] { "录入中", "添加完成", "添加失败", "请输入录入次数" });
            txCmd1.Add("开锁记录", new String[] { "指纹开锁", "密码开锁", "门卡开锁", "机械钥匙开锁", "人脸开锁", "虹膜开锁", "掌纹开锁", "指静脉开锁", "临时密码开锁", "动态密码开锁", "组合开锁", "蓝牙开锁", "远程手机开锁", "远程语音开锁", "门从内侧打开" });
            txCmd1.Add("报警记录", new String[] { "指纹试错", "密码试错", "门卡试错", "人脸试错", "假锁", "高温", "超时未关门", "锁舌未弹出", "防撬", "钥匙插入", "低电", "电量耗尽", "震动", "布防告警" });
            txCmd1.Add("状态显示", new String[] { "剩余电量百分比", "电量档位", "童锁状态", "上提反锁状态", "反锁状态", "门铃提醒", "门开合状态", "锁开合状态" });
            txCmd1.Add("动态密码", new String[] { "请在后面输入密码", "请在后面输入9进制密码", "请在后面输入8进制密码", "请在后面输入7进制密码", "请在后面输入6进制密码", "请在后面输入5进制密码", "请在后面输入4进制密码" });
            txCmd1.Add("离线密码", new String[] { "请在后面输入密码", "请在后面输入9进制密码", "请在后面输入8进制密码", "请在后面输入7进制密码", "请在后面输入6进制密码", "请在后面输入5进制密码", "请在后面输入4进制密码" });
            txCmd1.Add("恢复出厂设置", null);
            txCmd1.Add("自动回复开关", new String[] { "固定值01" });
            txCmd1.Add("本地开锁方式", new String[] { "固定值02" });
            txCmd1.Add("主动上报", new String[] { "开始", "结束" });
            txCmd1.Add("寻找手机", new String[] { "开始" });
            txCmd1.Add("靠近解锁", new String[] { "开始", "结束" });
            txCmd1.Add("自定义DP", new String[] { "请在后面输入DP" });
            txCmd1.Add("自定义DP带时间戳", new String[] { "请在后面输入DP" });

            //comboBox2菜单
            txCmd2.Add("自动添加开关", new String[] { "自动添加开", "自动添加关" });
            txCmd2.Add("录入中", new String[] { "录入正常-第1次", "录入正常-第2次", "录入正常-第3次", "录入正常-第4次", "录入正常-第5次", "录入正常-第6次", "录入正常-第7次", "录入正常-第8次", "录入正常-第9次", "录入正常-第10次", "录入正常-第11次", "录入正常-第12次", "录入正常-第13次", "录入正常-第14次", "录入正常-第15次", "录入正常-第16次", "录入异常-第1次", "录入异常-第2次", "录入异常-第3次", "录入异常-第4次", "录入异常-第5次", "录入异常-第6次", "录入异常-第7次", "录入异常-第8次", "录入异常-第9次", "录入异常-第10次", "录入异常-第11次", "录入异常-第12次", "录入异常-第13次", "录入异常-第14次", "录入异常-第15次", "录入异常-第16次" });
            txCmd2.Add("添加完成", null);
            txCmd2.Add("添加失败", new String[] { "失败原因-录入超时", "失败原因-录入失败", "失败原因-重复录入", "失败原因-硬件id分配完", "失败原因-密码字段为非数字", "失败原因-密码长度错误", "失败原因-不支持的开锁方式", "失败原因-正在录入指纹", "失败原因-正在绑定门卡", "失败原因-正在绑定人脸", "失败原因-密码过于简单", "失败原因-错误硬件id" });
            // All unlock-record items share the same twelve hardware ids.
            txCmd2.Add("指纹开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("密码开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("门卡开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("机械钥匙开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("人脸开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("虹膜开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("掌纹开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("指静脉开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("临时密码开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("组合开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("蓝牙开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("远程手机开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("远程语音开锁", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("门从内侧打开", new String[] { "硬件id-00", "硬件id-01", "硬件id-10", "硬件id-11", "硬件id-20", "硬件id-21", "硬件id-30", "硬件id-31", "硬件id-40", "硬件id-41", "硬件id-50", "硬件id-51" });
            txCmd2.Add("剩余电量百分比", new String[] { "百分比-50%", "百分比-100%" });
            txCmd2.Add("电量档位", new String[] { "档位-高", "档位-中", "档位-低", "档位-掉电" });
            txCmd2.Add("童锁状态", new String[] { "关", "开" });
            txCmd2.Add("上提反锁状态", new String[] { "未上提反锁", "已上提反锁" });
            txCmd2.Add("反锁状态", new String[] { "未反锁", "已反锁" });
            txCmd2.Add("门铃提醒", new String[] { "固定值00" });
            txCmd2.Add("门开合状态", new String[] { "unknown", "open", "closed" });
            txCmd2.Add("锁开合状态", new String[] { "关", "开" });
            // 固定值01 and 固定值02 are the second level of 自动回复开关 and 本地开锁方式. Each adds 01 before the
            // third-level choice.
            txCmd2.Add("固定值01", new String[] { "自动回复开", "自动回复关" });
            txCmd2.Add("固定值02", new String[] { "关", "开" });

            //txCmd1（txCmd1）：第一指令菜单项；txCmd2（txCmd2）：第二指令菜单项；SelectedIndex用于设置可用选项的默认值为列表第一个
            foreach (String key1 in txCmd1.Keys)
            {
                comboBoxForCmd1.Items.Add(key1);
            }
            // FindString matches by prefix and returns the first hit, or -1 if none, which leaves
            // nothing selected. Setting SelectedIndex raises SelectedIndexChanged, which fills the
            // lower boxes and saves the value again.
            string comSelect1 = config_get("comboBoxForCmd1");
            if (comSelect1 != null && comSelect1 != "")
            {
                comboBoxForCmd1.SelectedIndex = comboBoxForCmd1.FindString(comSelect1);
            }
            else
            {
                // Without a saved value, the first item, 密码, is chosen.
                comboBoxForCmd1.SelectedIndex = 0;
            }
        }
        //散列表初始化，过程基本和txCmd_init一样
        private void txFittingCmd_init()
        {
            //textAndCmd散列表存储文本和指令值
            textAndFittingCmd.Add("密码", "00");
            // Same structure as txCmd_init with accessory values; keys must again be unique.
            textAndFittingCmd.Add("门卡", "01");
            textAndFittingCmd.Add("指纹", "02");
            textAndFittingCmd.Add("人脸", "03");
            textAndFittingCmd.Add("开锁记录", "0C");
            textAndFittingCmd.Add("报警记录", "0D");
            textAndFittingCmd.Add("状态显示", "0E");
            textAndFittingCmd.Add("动态密码", "0F");
            textAndFittingCmd.Add("离线密码", "10");
            textAndFittingCmd.Add("普通密码", "11");
            textAndFittingCmd.Add("临时密码", "12");
            textAndFittingCmd.Add("恢复出厂设置", "20");
            textAndFittingCmd.Add("自动回复开关", "23");
            textAndFittingCmd.Add("本地开锁方式", "24");
            textAndFittingCmd.Add("主动上报", "30");
            textAndFittingCmd.Add("自定义DP", "21");
            textAndFittingCmd.Add("自定义DP带时间戳", "22");

            textAndFittingCmd.Add("自动添加开关", "00"); //只有主动上报自动添加时会用到
            textAndFittingCmd.Add("录入中", "00");
            textAndFittingCmd.Add("添加完成", "01");
            textAndFittingCmd.Add("添加失败", "02 00");

            // Accessory unlock-record codes run from 32 to 3B, with 4A for dynamic password,
            // unlike the lock tab.
            textAndFittingCmd.Add("按键开锁", "32");
            textAndFittingCmd.Add("密码开锁", "33");
            textAndFittingCmd.Add("门卡开锁", "34");
            textAndFittingCmd.Add("指纹开锁", "35");
            textAndFittingCmd.Add("人脸开锁", "36");
            textAndFittingCmd.Add("虹膜开锁", "37");
            textAndFittingCmd.Add("掌纹开锁", "38");
            textAndFittingCmd.Add("指静脉开锁", "39");
            textAndFittingCmd.Add("临时密码开锁", "3A");
            textAndFittingCmd.Add("组合开锁", "3B");
            textAndFittingCmd.Add("动态密码开锁", "4A");

            // Accessory alarm reasons, 00 to 10 in list order.
            textAndFittingCmd.Add("试错", "00");
            textAndFittingCmd.Add("密码试错", "01");
            textAndFittingCmd.Add("门卡试错", "02");
            textAndFittingCmd.Add("指纹试错", "03");
            textAndFittingCmd.Add("人脸试错", "04");
            textAndFittingCmd.Add("虹膜试错", "05");
            textAndFittingCmd.Add("掌纹试错", "06");
            textAndFittingCmd.Add("指静脉试错", "07");
            textAndFittingCmd.Add("临时密码试错", "08");
            textAndFittingCmd.Add("动态密码试错", "09");
            textAndFittingCmd.Add("离线密码试错", "0A");
            textAndFittingCmd.Add("高温", "0B");
            textAndFittingCmd.Add("防撬", "0C");
            textAndFittingCmd.Add("低电", "0D");
            textAndFittingCmd.Add("电量耗尽", "0E");
            textAndFittingCmd.Add("震动", "0F");
            textAndFittingCmd.Add("布防告警", "10");

            // Status codes are 28 and 29 here, where the lock tab uses 08 and 09.
            textAndFittingCmd.Add("剩余电量百分比", "28 00 00 00");
            textAndFittingCmd.Add("电量档位", "29 00 00 00");

            textAndFittingCmd.Add("固定值01", "01"); //实际不需要发送
            textAndFittingCmd.Add("固定值02", "01");
            textAndFittingCmd.Add("主动上报-开始", "01");
            textAndFittingCmd.Add("主动上报-结束", "02");
            textAndFittingCmd.Add("请在后面输入密码", "");
            textAndFittingCmd.Add("请在后面输入DP", "");
            textAndFittingCmd.Add("请输入录入次数", "10");
            textAndFittingCmd.Add("请在后面输入4进制密码", "04");
            textAndFittingCmd.Add("请在后面输入5进制密码", "05");
            textAndFittingCmd.Add("请在后面输入6进制密码", "06");
            textAndFittingCmd.Add("请在后面输入7进制密码", "07");
            textAndFittingCmd.Add("请在后面输入8进制密码", "08");
            textAndFittingCmd.Add("请在后面输入9进制密码", "09");
            textAndFittingCmd.Add("自动添加开", "00");
            textAndFittingCmd.Add("自动添加关", "01");

            textAndFittingCmd.Add("失败原因-录入超时", "00");
            textAndFittingCmd.Add("失败原因-录入失败", "01");
            textAndFittingCmd.Add("失败原因-重复录入", "02");
            textAndFittingCmd.Add("失败原因-硬件id分配完", "03");
            textAndFittingCmd.Add("失败原因-密码字段为非数字", "04");
            textAndFittingCmd.Add("失败原因-密码长度错误", "05");
            textAndFittingCmd.Add("失败原因-不支持的开锁方式", "06");
            textAndFittingCmd.Add("失败原因-正在录入指纹", "07");
            textAndFittingCmd.Add("失败原因-正在绑定门卡", "08");
            textAndFittingCmd.Add("失败原因-正在绑定人脸", "09");
            textAndFittingCmd.Add("失败原因-密码过于简单", "0A");
            textAndFittingCmd.Add("失败原因-错误硬件id", "FE");

            textAndFittingCmd.Add("录入正常-第1次", "00 01");
            textAndFittingCmd.Add("录入正常-第2次", "00 02");
            textAndFittingCmd.Add("录入正常-第3次", "00 03");
            textAndFittingCmd.Add("录入正常-第4次", "00 04");
            textAndFittingCmd.Add("录入正常-第5次", "00 05");
            textAndFittingCmd.Add("录入正常-第6次", "00 06");
            textAndFittingCmd.Add("录入正常-第7次", "00 07");
            textAndFittingCmd.Add("录入正常-第8次", "00 08");
            textAndFittingCmd.Add("录入正常-第9次", "00 09");
            textAndFittingCmd.Add("录入正常-第10次", "00 0A");
            textAndFittingCmd.Add("录入正常-第11次", "00 0B");
            textAndFittingCmd.Add("录入正常-第12次", "00 0C");
            textAndFittingCmd.Add("录入正常-第13次", "00 0D");
            textAndFittingCmd.Add("录入正常-第14次", "00 0E");
            textAndFittingCmd.Add("录入正常-第15次", "00 0F");
            textAndFittingCmd.Add("录入正常-第16次", "00 10");
            textAndFittingCmd.Add("录入异常-第1次", "01 01");
            textAndFittingCmd.Add("录入异常-第2次", "01 02");
            textAndFittingCmd.Add("录入异常-第3次", "01 03");
            textAndFittingCmd.Add("录入异常-第4次", "01 04");
            textAndFittingCmd.Add("录入异常-第5次", "01 05");
            textAndFittingCmd.Add("录入异常-第6次", "01 06");
            textAndFittingCmd.Add("录入异常-第7次", "01 07");
            textAndFittingCmd.Add("录入异常-第8次", "01 08");
            textAndFittingCmd.Add("录入异常-第9次", "01 09");
            textAndFittingCmd.Add("录入异常-第10次", "01 0A");
            textAndFittingCmd.Add("录入异常-第11次", "01 0B");
            textAndFittingCmd.Add("录入异常-第12次", "01 0C");
            textAndFittingCmd.Add("录入异常-第13次", "01 0D");
            textAndFittingCmd.Add("录入异常-第14次", "01 0E");
            textAndFittingCmd.Add("录入异常-第15次", "01 0F");
            textAndFittingCmd.Add("录入异常-第16次", "01 10");

            textAndFittingCmd.Add("硬件id-01", "01");
            textAndFittingCmd.Add("硬件id-02", "02");

            textAndFittingCmd.Add("成员id-01", "01");
            textAndFittingCmd.Add("成员id-02", "02");

            // Two bytes: a hardware id or a fixed 00, then the slave id.
            textAndFittingCmd.Add("固定值00-从机id-01", "00 01");
            textAndFittingCmd.Add("固定值00-从机id-02", "00 02");
            textAndFittingCmd.Add("硬件id-从机id-01", "01 01");
            textAndFittingCmd.Add("硬件id-从机id-02", "02 02");

            // Combination number 0 to 6, then slave id 01.
            textAndFittingCmd.Add("组合0-从机id-01", "00 01");
            textAndFittingCmd.Add("组合1-从机id-01", "01 01");
            textAndFittingCmd.Add("组合2-从机id-01", "02 01");
            textAndFittingCmd.Add("组合3-从机id-01", "03 01");
            textAndFittingCmd.Add("组合4-从机id-01", "04 01");
            textAndFittingCmd.Add("组合5-从机id-01", "05 01");
            textAndFittingCmd.Add("组合6-从机id-01", "06 01");

            // Dynamic-password records carry this fixed pair.
            textAndFittingCmd.Add("动态密码固定值", "FF 01");

            textAndFittingCmd.Add("百分比-50%", "32");
            textAndFittingCmd.Add("百分比-100%", "64");

            textAndFittingCmd.Add("档位-高", "00");
            textAndFittingCmd.Add("档位-中", "01");
            textAndFittingCmd.Add("档位-低", "02");
            textAndFittingCmd.Add("档位-掉电", "03");

            textAndFittingCmd.Add("关", "00");
            textAndFittingCmd.Add("开", "01");

            textAndFittingCmd.Add("未上提反锁", "00");
            textAndFittingCmd.Add("已上提反锁", "01");
            textAndFittingCmd.Add("未反锁", "00");
            textAndFittingCmd.Add("已反锁", "01");

            textAndFittingCmd.Add("固定值00", "00");

            textAndFittingCmd.Add("unknown", "00");
            textAndFittingCmd.Add("open", "01");
            textAndFittingCmd.Add("closed", "02");

            textAndFittingCmd.Add("自动回复开", "00");
            textAndFittingCmd.Add("自动回复关", "01");

            // Compared with the lock tab, the accessory first level adds 普通密码 and 临时密码 and leaves
            // out 掌纹, 指静脉, 寻找手机 and 靠近解锁.
            txFittingCmd1.Add("密码", new String[] { "自动添加开关", "添加完成", "添加失败" });
            txFittingCmd1.Add("门卡", new String[] { "添加完成", "添加失败" });
            txFittingCmd1.Add("指纹", new String[] { "录入中", "添加完成", "添加失败", "请输入录入次数" });
            txFittingCmd1.Add("人脸", new String[] { "添加完成", "添加失败" });
            txFittingCmd1.Add("开锁记录", new String[] { "按键开锁", "密码开锁", "门卡开锁", "指纹开锁", "人脸开锁", "虹膜开锁", "掌纹开锁", "指静脉开锁", "临时密码开锁", "动态密码开锁", "组合开锁" });
            txFittingCmd1.Add("报警记录", new String[] { "试错", "密码试错", "门卡试错", "指纹试错", "人脸试错", "虹膜试错", "掌纹试错", "指静脉试错", "临时密码试错", "动态密码试错", "离线密码试错", "高温", "防撬", "低电", "电量耗尽", "震动", "布防告警" });
            txFittingCmd1.Add("状态显示", new String[] { "剩余电量百分比", "电量档位" });
            txFittingCmd1.Add("动态密码", new String[] { "请在后面输入密码", "请在后面输入9进制密码", "请在后面输入8进制密码", "请在后面输入7进制密码", "请在后面输入6进制密码", "请在后面输入5进制密码", "请在后面输入4进制密码" });
            txFittingCmd1.Add("离线密码", new String[] { "请在后面输入密码", "请在后面输入9进制密码", "请在后面输入8进制密码", "请在后面输入7进制密码", "请在后面输入6进制密码", "请在后面输入5进制密码", "请在后面输入4进制密码" });

            // Only the decimal password prompt is offered for these two.
            txFittingCmd1.Add("普通密码", new String[] { "请在后面输入密码"});
            txFittingCmd1.Add("临时密码", new String[] { "请在后面输入密码"});

            txFittingCmd1.Add("恢复出厂设置", null);
            txFittingCmd1.Add("自动回复开关", new String[] { "固定值01" });
            txFittingCmd1.Add("本地开锁方式", new String[] { "固定值02" });
            txFittingCmd1.Add("主动上报", new String[] { "主动上报-开始", "主动上报-结束" });
            txFittingCmd1.Add("自定义DP", new String[] { "请在后面输入DP" });
            txFittingCmd1.Add("自定义DP带时间戳", new String[] { "请在后面输入DP" });

            txFittingCmd2.Add("自动添加开关", new String[] { "自动添加开", "自动添加关" });
            txFittingCmd2.Add("录入中", new String[] { "录入正常-第1次", "录入正常-第2次", "录入正常-第3次", "录入正常-第4次", "录入正常-第5次", "录入正常-第6次", "录入正常-第7次", "录入正常-第8次", "录入正常-第9次", "录入正常-第10次", "录入正常-第11次", "录入正常-第12次", "录入正常-第13次", "录入正常-第14次", "录入正常-第15次", "录入正常-第16次", "录入异常-第1次", "录入异常-第2次", "录入异常-第3次", "录入异常-第4次", "录入异常-第5次", "录入异常-第6次", "录入异常-第7次", "录入异常-第8次", "录入异常-第9次", "录入异常-第10次", "录入异常-第11次", "录入异常-第12次", "录入异常-第13次", "录入异常-第14次", "录入异常-第15次", "录入异常-第16次" });
            txFittingCmd2.Add("添加完成", null);
            txFittingCmd2.Add("添加失败", new String[] { "失败原因-录入超时", "失败原因-录入失败", "失败原因-重复录入", "失败原因-硬件id分配完", "失败原因-密码字段为非数字", "失败原因-密码长度错误", "失败原因-不支持的开锁方式", "失败原因-正在录入指纹", "失败原因-正在绑定门卡", "失败原因-正在绑定人脸", "失败原因-密码过于简单", "失败原因-错误硬件id" });
            // 按键开锁 sends a fixed 00 before the slave id; the other unlock kinds send a hardware
            // id.
            txFittingCmd2.Add("按键开锁", new String[] { "固定值00-从机id-01", "固定值00-从机id-02" });
            txFittingCmd2.Add("密码开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("门卡开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("指纹开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("人脸开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("虹膜开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("掌纹开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("指静脉开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("临时密码开锁", new String[] { "硬件id-从机id-01", "硬件id-从机id-02" });
            txFittingCmd2.Add("组合开锁", new String[] { "组合0-从机id-01", "组合1-从机id-01", "组合2-从机id-01", "组合3-从机id-01", "组合4-从机id-01", "组合5-从机id-01", "组合6-从机id-01" });
            txFittingCmd2.Add("动态密码开锁", new String[] { "动态密码固定值" });
            txFittingCmd2.Add("剩余电量百分比", new String[] { "百分比-50%", "百分比-100%" });
            txFittingCmd2.Add("电量档位", new String[] { "档位-高", "档位-中", "档位-低", "档位-掉电" });
            txFittingCmd2.Add("固定值01", new String[] { "自动回复开", "自动回复关" });
            txFittingCmd2.Add("固定值02", new String[] { "关", "开" });

            //txFittingCmd1（txFittingCmd1）：第一指令菜单项；txFittingCmd2（txFittingCmd2）：第二指令菜单项；SelectedIndex用于设置可用选项的默认值为列表第一个
            foreach (String key1 in txFittingCmd1.Keys)
            {
                comboBoxForFittingCmd1.Items.Add(key1);
            }
            // Read from "ComboBoxForFittingCmd1" with a capital C, the key that
            // ComboBoxForFittingCmd1_SelectedIndexChanged writes. It is separate from the lock
            // tab's "comboBoxForCmd1".
            string comSelect1 = config_get("ComboBoxForFittingCmd1");
            if (comSelect1 != null && comSelect1 != "")
            {
                comboBoxForFittingCmd1.SelectedIndex = comboBoxForFittingCmd1.FindString(comSelect1);
            }
            else
            {
                comboBoxForFittingCmd1.SelectedIndex = 0;
            }
        }
        #region //comboBoxForCmd事件
        /// <summary>
        /// Saves the choice, then rebuilds the second and third boxes from txCmd1. Clearing both
        /// first keeps old entries from surviving when the new item has no second level. Setting
        /// SelectedIndex to 0 runs comboBoxForCmd2's handlers, which fill the third box and set its
        /// style. Every non-null array has at least one entry, so index 0 exists.
        /// </summary>
        private void comboBoxForCmd1_SelectedIndexChanged(object sender, EventArgs e)
        {
            ComboBox comSelect = (ComboBox)sender;
            config_set("comboBoxForCmd1", comSelect.Text); // 保存设置

            comboBoxForCmd2.Items.Clear();
            comboBoxForCmd3.Items.Clear();
            comboBoxForCmd2.Text = null;
            comboBoxForCmd3.Text = null;
            string[] strArray = txCmd1[comboBoxForCmd1.Text] as string[];
            if (strArray != null)
            {
                foreach (String key in strArray)
                {
                    comboBoxForCmd2.Items.Add(key);
                }
                comboBoxForCmd2.SelectedIndex = 0;
            }
            else
            {
                return;
            }
        }

        /// <summary>
        /// Rebuilds only the third box. The second box's SelectedValueChanged handler decides
        /// whether the third box becomes a free-text box.
        /// </summary>
        private void comboBoxForCmd2_SelectedIndexChanged(object sender, EventArgs e)
        {
            ComboBox comSelect = (ComboBox)sender;
            config_set("comboBoxForCmd2", comSelect.Text); // 保存设置

            comboBoxForCmd3.Items.Clear();
            comboBoxForCmd3.Text = null;
            // A second-level text without a list, such as 添加完成 or a prompt, leaves the third box
            // empty.
            string[] strArray = txCmd2[comboBoxForCmd2.Text] as string[];
            if (strArray != null)
            {
                foreach (String key in strArray)
                {
                    comboBoxForCmd3.Items.Add(key);
                }
                comboBoxForCmd3.SelectedIndex = 0;
            }
            else
            {
                return;
            }
        }

        private void ComboBoxForCmd3_SelectedIndexChanged(object sender, EventArgs e)
        {
        }
        #endregion


        //  配件指令事件
        #region /comboBoxForFittingCmd事件
        private void ComboBoxForFittingCmd1_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Accessory-tab version of comboBoxForCmd1_SelectedIndexChanged, using txFittingCmd1.
            ComboBox comSelect = (ComboBox)sender;
            config_set("ComboBoxForFittingCmd1", comSelect.Text); // 保存设置

            comboBoxForFittingCmd2.Items.Clear();
            comboBoxForFittingCmd3.Items.Clear();
            comboBoxForFittingCmd2.Text = null;
            comboBoxForFittingCmd3.Text = null;
            string[] strArray = txFittingCmd1[comboBoxForFittingCmd1.Text] as string[];
            if (strArray != null)
            {
                foreach (String key in strArray)
                {
                    comboBoxForFittingCmd2.Items.Add(key);
                }
                comboBoxForFittingCmd2.SelectedIndex = 0;
            }
            else
            {
                return;
            }
        }

        private void ComboBoxForFittingCmd2_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Accessory-tab version of comboBoxForCmd2_SelectedIndexChanged, using txFittingCmd2.
            ComboBox comSelect = (ComboBox)sender;
            config_set("ComboBoxForFittingCmd2", comSelect.Text); // 保存设置

            comboBoxForFittingCmd3.Items.Clear();
            comboBoxForFittingCmd3.Text = null;
            string[] strArray = txFittingCmd2[comboBoxForFittingCmd2.Text] as string[];
            if (strArray != null)
            {
                foreach (String key in strArray)
                {
                    comboBoxForFittingCmd3.Items.Add(key);
                }
                comboBoxForFittingCmd3.SelectedIndex = 0;
            }
            else
            {
                return;
            }
        }

        private void ComboBoxForFittingCmd3_SelectedIndexChanged(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Builds a test-tab frame: 66 AA 80, the command id, a two-byte length (high byte first)
        /// and the data; com_DataSendWithCheckSum then appends the checksum. The length is (text
        /// length + 1) / 3, the count of space-separated pairs. uartCmd_Send("30", "00") gives 66
        /// AA 80 30 00 01 00, whose bytes sum to 449, so checksum C1 is added.
        /// </summary>
        private void uartCmd_Send(string cmd_id,string cmd_data_value)
        {
            byte[] buf = new byte[2];
            int data_len = (cmd_data_value.Length+1)/3;
            buf[0] = (byte)((data_len >> 8)& 0xff);
            buf[1] = (byte)((data_len>>0) & 0xff);
            string cmd_data_lens = FormatConvert.BytesToHexString(buf);

            //发送命令值
            string txStr_return = "66 AA 80 " + cmd_id + " " + cmd_data_lens + " " + cmd_data_value;
            com_DataSendWithCheckSum(txStr_return);
        }
        #endregion
        #endregion


        #region //界面（业务）辅助处理模块
        /*==============================================================================
                                界面（业务）辅助处理模块
        ==============================================================================*/
        //方法说明：
        //方法简述：开关门图片发送指令
        private async void lock_OpenThenClose()
        {
            // Both tabs show the same lock, so both pictures change together.
            pictureBoxForLock.Image = global::@lock.Properties.Resources.开锁;
            pictureBoxForFittingLock.Image = global::@lock.Properties.Resources.开锁;
            my_PlaySound(@lock.Properties.Resources.开锁声音);
            // rxCmd_Handler calls this on the UI thread, so the 2 s pause is awaited and the open
            // lock is drawn meanwhile.
            await Task.Delay(2000);
            // Calls can overlap, and each one restores the closed picture 2 s after it began.
            pictureBoxForLock.Image = global::@lock.Properties.Resources.关锁;
            pictureBoxForFittingLock.Image = global::@lock.Properties.Resources.关锁;
            my_PlaySound(@lock.Properties.Resources.关锁声音);
        }
        //
        private void lock_Speak(string str)
        {
            if (toolStripComboBoxForSoundSwitch.Text == "打开声音")
            {
                // Cancels queued speech so that only the newest message is spoken. Rate 2 is a
                // little faster than normal on the −10 to 10 scale.
                voice.SpeakAsyncCancelAll();
                voice.Rate = 2;
                voice.SpeakAsync(str); //朗读文本
            }
        }

        /// <summary>
        /// Matches marker strings in one chunk of received text. Each test is independent, so
        /// several can fire for one chunk, and the last my_SetNotify wins. A marker is found only
        /// when it arrives whole within a single chunk.
        /// </summary>
        private void rxCmd_Handler(string rxStr)
        {
            //开机LOG
            if (rxStr.Contains("normal mode start"))
            {
                // If the chunk also holds the second start-up marker, the next block switches to
                // tab 1 afterwards and overrides this.
                tabControl1.SelectedIndex = 0;//界面（业务）返回到指令发送界面
                // Start-up resets both Bluetooth pictures to the not-advertising image.
                pictureBoxForBt.Image = global::@lock.Properties.Resources.蓝牙不广播;
                pictureBoxForFittingBt.Image = global::@lock.Properties.Resources.蓝牙不广播;
                my_SetNotify("初始化完成");
            }
            if (rxStr.Contains("TUYA_APP") && rxStr.Contains("normal mode start"))
            {
                pictureBoxForBt.Image = global::@lock.Properties.Resources.蓝牙不广播;
                pictureBoxForFittingBt.Image = global::@lock.Properties.Resources.蓝牙不广播;
                my_SetNotify("初始化完成");
                tabControl1.SelectedIndex = 1;//界面（业务）换到开锁模拟界面
            }

            //蓝牙LOG
            if (rxStr.Contains("start advertising"))
            {
                // Advertising and disconnection both show the advertising picture; a bonded
                // connection shows the connected one.
                pictureBoxForBt.Image = global::@lock.Properties.Resources.蓝牙广播;
                pictureBoxForFittingBt.Image = global::@lock.Properties.Resources.蓝牙广播;
                my_SetNotify("开始广播");
            }
            if (rxStr.Contains("bonding and connecting"))
            {
                my_PlaySound(@lock.Properties.Resources.连接声音);
                pictureBoxForBt.Image = global::@lock.Properties.Resources.蓝牙连接;
                pictureBoxForFittingBt.Image = global::@lock.Properties.Resources.蓝牙连接;
                my_SetNotify("绑定成功");
            }
            // Either the bk form or the ROLE_SLAVE form of the disconnect marker counts.
            if (rxStr.Contains("bk Disconnected") || rxStr.Contains("ROLE_SLAVE Disconnected"))
            {
                my_PlaySound(@lock.Properties.Resources.断开声音);
                pictureBoxForBt.Image = global::@lock.Properties.Resources.蓝牙广播;
                pictureBoxForFittingBt.Image = global::@lock.Properties.Resources.蓝牙广播;
                my_SetNotify("断开连接");
            }
            // lock_OpenThenClose is not awaited, so the notification and speech start while the
            // lock is still drawn open.
            if (rxStr.Contains("lock_open_with_bt"))
            {
                lock_OpenThenClose();
                my_SetNotify("手机开锁成功");
                lock_Speak("手机开锁成功");
            }
            if (rxStr.Contains("lock_open_with_nopwd_remote"))
            {
                lock_OpenThenClose();
                my_SetNotify("远程开锁成功");
                lock_Speak("远程开锁成功");
            }
            // "with_master" also matches every chunk that contains "lock_open_with_master", so the
            // second test alone decides this case.
            if (rxStr.Contains("lock_open_with_master") || rxStr.Contains("with_master"))
            {
                lock_OpenThenClose();
                my_SetNotify("主机开锁成功");
                lock_Speak("主机开锁成功");
            }

            //传输层LOG
            if (rxStr.Contains("OPEN_METH freeze start"))
            {
                // Transport-layer markers only update the status text.
                my_SetNotify("冻结开锁方式");
            }
            if (rxStr.Contains("OPEN_METH unfreeze start"))
            {
                my_SetNotify("解冻开锁方式");
            }
            if (rxStr.Contains("OPEN_METH freeze user start"))
            {
                my_SetNotify("冻结用户");
            }
            if (rxStr.Contains("OPEN_METH unfreeze user start"))
            {
                my_SetNotify("解冻用户");
            }
            if (rxStr.Contains("OPEN_METH sync start"))
            {
                my_SetNotify("开锁方式同步（旧协议）");
            }
            if (rxStr.Contains("OPEN_METH sync new start"))
            {
                my_SetNotify("开锁方式同步");
            }

            //门锁LOG
            if (rxStr.Contains("WR_SET_MESSAGE_SWITCH SUCCESS"))
            {
                // Setting markers that end in SUCCESS only change the status text, except the
                // doorbell below, which also plays a tune.
                my_SetNotify("语音切换");
            }
            if (rxStr.Contains("WR_SET_DOOR_BELL SUCCESS"))
            {
                my_SetNotify("设置门铃");
                // The tune number is the last byte of the dumped 1A 04 01 nn, where 0x1A is
                // WR_SET_DOOR_BELL. Only 01 to 09 play a sound, one resource each.
                if(rxStr.Contains(": 0000-0008: 1A 04 01 01"))
                    my_PlaySound(@lock.Properties.Resources.门铃__1_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 02"))
                    my_PlaySound(@lock.Properties.Resources.门铃__2_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 03"))
                    my_PlaySound(@lock.Properties.Resources.门铃__3_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 04"))
                    my_PlaySound(@lock.Properties.Resources.门铃__4_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 05"))
                    my_PlaySound(@lock.Properties.Resources.门铃__5_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 06"))
                    my_PlaySound(@lock.Properties.Resources.门铃__6_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 07"))
                    my_PlaySound(@lock.Properties.Resources.门铃__7_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 08"))
                    my_PlaySound(@lock.Properties.Resources.门铃__8_);
                if(rxStr.Contains(": 0000-0008: 1A 04 01 09"))
                    my_PlaySound(@lock.Properties.Resources.门铃__9_);
            }
            if (rxStr.Contains("WR_SET_LOCK_VOLUME SUCCESS"))
            {
                my_SetNotify("设置门锁音量");
            }
            if (rxStr.Contains("WR_SET_LOCK_LANGUAGE SUCCESS"))
            {
                my_SetNotify("设置门锁语言");
            }
            if (rxStr.Contains("WR_SET_WELCOME_WORDS SUCCESS"))
            {
                my_SetNotify("设置门锁欢迎词");
            }
            if (rxStr.Contains("WR_SET_KEY_TONE SUCCESS"))
            {
                my_SetNotify("设置按键音量");
            }
            if (rxStr.Contains("WR_SET_NAVIGATE_VOLUME SUCCESS"))
            {
                my_SetNotify("设置本地导航音量");
            }
            if (rxStr.Contains("WR_SET_AUTO_LOCK_SWITCH SUCCESS"))
            {
                my_SetNotify("自动落锁开关");
            }
            if (rxStr.Contains("WR_SET_COMBINE_LOCK SUCCESS"))
            {
                my_SetNotify("组合开锁开关");
            }
            if (rxStr.Contains("WR_SET_TIMER_LOCK SUCCESS"))
            {
                my_SetNotify("定时开锁");
            }
            if (rxStr.Contains("WR_SET_TIMER_AUTO_LOCK SUCCESS"))
            {
                my_SetNotify("定时自动落锁");
            }
            if (rxStr.Contains("WR_SET_HAND_LOCK SUCCESS"))
            {
                my_SetNotify("设置手动开锁");
            }
            if (rxStr.Contains("WR_SET_MOTOR_DIRECTION SUCCESS"))
            {
                my_SetNotify("设置电机转动方向");
            }
            if (rxStr.Contains("WR_SET_MOTOR_TORQUE SUCCESS"))
            {
                my_SetNotify("设置电机扭矩");
            }
            if (rxStr.Contains("WR_SET_AWAYHOME_ARMING_SWITCH SUCCESS"))
            {
                my_SetNotify("离家布防");
            }
            if (rxStr.Contains("WR_SET_SPECIAL_FUNCTION SUCCESS"))
            {
                my_SetNotify("特殊功能");
            }
            if (rxStr.Contains("WR_SET_LOCK_VERIFY_SWITCH SUCCESS"))
            {
                my_SetNotify("设置上锁校验开关");
            }
            if (rxStr.Contains("WR_SET_MUTE_MODE_SWITCH SUCCESS"))
            {
                my_SetNotify("设置勿扰模式开关");
            }
            if (rxStr.Contains("WR_SET_MUTE_MODE_TIME SUCCESS"))
            {
                my_SetNotify("设置勿扰模式时间段");
            }
            if (rxStr.Contains("WR_SET_SPECIAL_CONTROL SUCCESS"))
            {
                my_SetNotify("设置特殊功能");
            }
            
            //（删除或创建）开锁方式LOG
            if (rxStr.Contains("OPEN_METH_PASSWORD creat start"))
            {
                // Creation markers set the open-method picture on both tabs. The hardware-id and
                // cancel markers only change the status text.
                pictureBoxForOpenMeth.Image = global::@lock.Properties.Resources.密码;
                pictureBoxForFittingOpenMeth.Image = global::@lock.Properties.Resources.密码;
                my_SetNotify("创建开锁方式 - 密码");
            }
            if (rxStr.Contains("OPEN_METH_PASSWORD hardid is used up"))
            {
                my_SetNotify("硬件id用完");
            }
            if (rxStr.Contains("OPEN_METH_PASSWORD REG_STAGE_CANCEL"))
            {
                my_SetNotify("取消创建开锁方式 - 密码");
            }
            if (rxStr.Contains("OPEN_METH_DOORCARD creat start"))
            {
                pictureBoxForOpenMeth.Image = global::@lock.Properties.Resources.门卡;
                pictureBoxForFittingOpenMeth.Image = global::@lock.Properties.Resources.门卡;
                my_SetNotify("创建开锁方式 - 门卡");
            }
            if (rxStr.Contains("OPEN_METH_DOORCARD hardid is used up"))
            {
                my_SetNotify("硬件id用完");
            }
            if (rxStr.Contains("OPEN_METH_DOORCARD REG_STAGE_CANCEL"))
            {
                my_SetNotify("取消创建开锁方式 - 门卡");
            }
            if (rxStr.Contains("OPEN_METH_FINGER creat start"))
            {
                pictureBoxForOpenMeth.Image = global::@lock.Properties.Resources.指纹;
                pictureBoxForFittingOpenMeth.Image = global::@lock.Properties.Resources.指纹;
                my_SetNotify("创建开锁方式 - 指纹");
            }
            if (rxStr.Contains("OPEN_METH_FINGER hardid is used up"))
            {
                my_SetNotify("硬件id用完");
            }
            if (rxStr.Contains("OPEN_METH_FINGER REG_STAGE_CANCEL"))
            {
                my_SetNotify("取消创建开锁方式 - 指纹");
            }
            if (rxStr.Contains("OPEN_METH_FACE creat start"))
            {
                pictureBoxForOpenMeth.Image = global::@lock.Properties.Resources.人脸;
                pictureBoxForFittingOpenMeth.Image = global::@lock.Properties.Resources.人脸;
                my_SetNotify("创建开锁方式 - 人脸");
            }
            if (rxStr.Contains("OPEN_METH_FACE hardid is used up"))
            {
                my_SetNotify("硬件id用完");
            }
            if (rxStr.Contains("OPEN_METH_FACE REG_STAGE_CANCEL"))
            {
                my_SetNotify("取消创建开锁方式 - 人脸");
            }
            if (rxStr.Contains("OPEN_METH_BASE delete start"))
            {
                // Clears the status text. A type-specific delete marker in the same chunk then
                // overwrites it.
                my_SetNotify("");
            }
            if (rxStr.Contains("OPEN_METH_PASSWORD delete start"))
            {
                my_SetNotify("删除开锁方式 - 密码");
            }
            if (rxStr.Contains("OPEN_METH_DOORCARD delete start"))
            {
                my_SetNotify("删除开锁方式 - 门卡");
            }
            if (rxStr.Contains("OPEN_METH_FINGER delete start"))
            {
                my_SetNotify("删除开锁方式 - 指纹");
            }
            if (rxStr.Contains("OPEN_METH_FACE delete start"))
            {
                my_SetNotify("删除开锁方式 - 人脸");
            }

            //动态密码LOG
            if (rxStr.Contains("lock_open_with_dynamic_pwd_success"))
            {
                // On success the lock animates and an unlock record is sent back: length 03 with
                // 0C 0E 01, the bytes txCmd_send would build for 开锁记录, 动态密码开锁, 硬件id-01. That send
                // happens only if the port is open, because com_DataSend checks.
                lock_OpenThenClose();
                my_SetNotify("动态密码开锁成功");
                lock_Speak("动态密码开锁成功");
                //添加开锁记录上报
                com_DataSend("66 AA 00 F1 00 03  0C 0E 01 00");
            }
            if (rxStr.Contains("lock_open_with_dynamic_pwd_fail"))
            {
                my_SetNotify("动态密码开锁失败");
            }

            //离线密码LOG
            if (rxStr.Contains("lock_open_with_offline_pwd_success"))
            {
                // An offline-password success animates the lock but sends no record.
                lock_OpenThenClose();
                my_SetNotify("离线密码开锁成功");
                lock_Speak("离线密码开锁成功");
            }
            if (rxStr.Contains("clear_single_with_offline_pwd_success"))
            {
                my_SetNotify("离线密码清空单条成功");
            }
            if (rxStr.Contains("clear_all_with_offline_pwd_success"))
            {
                my_SetNotify("离线密码清空所有成功");
            }
            if (rxStr.Contains("lock_open_with_offline_pwd_fail"))
            {
                my_SetNotify("离线密码失败");
            }

            //其他LOG
            if (rxStr.Contains("appm_start_scanning"))
            {
                my_SetNotify("开始扫描");
            }
            if (rxStr.Contains("appm_start_scanning"))
            {
                my_SetNotify("开始扫描");
            }
            // Scanning, connecting and master-role markers only update the status text.
            if (rxStr.Contains("Start connect"))
            {
                my_SetNotify("开始连接");
            }
            if (rxStr.Contains("ROLE_MASTER Connected"))
            {
                my_SetNotify("作为主机连接成功");
            }
            if (rxStr.Contains("open with key success"))
            {
                // Key unlocks are announced without animating the lock.
                my_SetNotify("按键开锁成功");
                lock_Speak("按键开锁成功");
            }
            if (rxStr.Contains("open with common password success"))
            {
                // Common and temporary password unlocks animate the lock as well as speaking.
                lock_OpenThenClose();
                my_SetNotify("普通密码开锁成功");
                lock_Speak("普通密码开锁成功");
            }
            if (rxStr.Contains("open with temp password success"))
            {
                lock_OpenThenClose();
                my_SetNotify("临时密码开锁成功");
                lock_Speak("临时密码开锁成功");
            }
            if (rxStr.Contains("func appm_disconnect"))
            {
                my_SetNotify("断开连接");
            }

            //防丢器DP
            if (rxStr.Contains("WR_ANTILOST_FIND_DEVICE SUCCESS"))
            {
                // Plays the second doorbell tune as the find-device sound.
                my_SetNotify("寻找设备");
                my_PlaySound(@lock.Properties.Resources.门铃__2_);
            }
            if (rxStr.Contains("WR_ANTILOST_SOUND_VOLUME SUCCESS"))
            {
                my_SetNotify("设置铃声音量");
            }
            if (rxStr.Contains("WR_ANTILOST_SOUND_TYPE SUCCESS"))
            {
                my_SetNotify("设置铃声");
            }
            if (rxStr.Contains("WR_ANTILOST_DISCONN_ALARM_SWITCH SUCCESS"))
            {
                my_SetNotify("设置断连报警开关");
            }

            //靠近解锁DP
            if (rxStr.Contains("WR_SET_SINGLE_MULTI_SWITCH SUCCESS"))
            {
                // Proximity-unlock settings only update the status text.
                my_SetNotify("设置单开多开");
            }
            if (rxStr.Contains("WR_NEAR_UNLOCK_TIMER_LOCK SUCCESS"))
            {
                my_SetNotify("设置靠近解锁上锁延时");
            }
            if (rxStr.Contains("WR_NEAR_UNLOCK_SWITCH SUCCESS"))
            {
                my_SetNotify("设置靠近解锁开关");
            }
        }

        /// <summary>
        /// Dispatches a test-tab reply by command id; size is the frame's length field and buf is
        /// rxBuffer. A setting counts as done only when the reply has the expected size and its
        /// last byte is 0: 9 bytes for PID (01) and version (03), 61 for authorisation (02), 3 for
        /// the two intervals (04, 05), 2 for reset (30). Other sizes or a non-zero status change
        /// nothing.
        /// </summary>
        private void rxCmd2_Handler(int cmd_id,int size,byte[] buf)
        {
            switch(cmd_id)
            {
                case 0x01:
                    if((size == 9)&&(buf[8] == 0))
                    {
                        my_SetNotify("PID设置成功");
                    }
                    break;
                case 0x02:
                    if ((size == 61) && (buf[60] == 0))
                    {
                        my_SetNotify("授权信息设置成功");
                    }
                    break;
                case 0x03:
                    if ((size == 9) && (buf[8] == 0))
                    {
                        my_SetNotify("版本设置成功");
                    }
                    break;
                case 0x04:
                    if ((size == 3) && (buf[2] == 0))
                    {
                        my_SetNotify("广播间隔设置成功");
                    }
                    break;
                case 0x05:
                    if ((size == 3) && (buf[2] == 0))
                    {
                        my_SetNotify("连接间隔设置成功");
                    }
                    break;
                case 0x30:
                    if((size == 2)&&(buf[1] == 0))
                    {
                        my_SetNotify("恢复出厂设置成功");
                    }
                    break;
                case 0x40:
                    // 0x40 frames carry events from the board's BLE stack and go to the callback
                    // below.
                    tuya_ble_sdk_callback(buf);
                    break;
                default:
                    break;
            }
        }

        private void tuya_ble_sdk_callback(byte[] buf)
        {
            // buf[0] is the event type. For 0x40, byte 4 is the connection state: 3 shows online,
            // 2 shows offline, and any other value shows nothing.
            switch (buf[0])
            {
                case 0x40:
                    if(buf[4] == 3)
                        my_SetNotify("上线");
                    else if(buf[4] == 2)
                        my_SetNotify("下线");
                    break;
                case 0x41:
                    // The DP bytes after the sub-type: dp id, type, length, value.
                    tuya_ble_dp_parser(buf.Skip(1).ToArray(), 0);
                    break;
                default:
                    break;
            }
        }

        private void tuya_ble_dp_parser(byte[] buf, int size)
        {
            Array.Clear(g_dp_rsp, 0, 256);
            Array.Copy(g_dp_rsp, buf, size);
            // buf[0] is the DP id. Only 0x06 is acted on; ids 01 to 05 are accepted and ignored.
            switch (buf[0])
            {
                case 0x01:
                case 0x02:
                case 0x03:
                    break;
                case 0x04:
                case 0x05:
                    break;
                case 0x06:
                    open_with_bt_handler(buf);//门锁蓝牙开锁（通知APP是否开锁成功）指令
                    break;
                default:
                    break;
            }
        }

        private void open_with_bt_handler(byte[] buf)
        {
            // After the id, type and length bytes, buf[3] is the first value byte, and 01 means
            // the lock opened. Other values change nothing.
            if(buf[3] == 0x01)
            {
                my_SetNotify("蓝牙开锁成功");
            }
        }
        #endregion


    #region //计算器模块
    /*==============================================================================
                                    计算器模块响应
    ==============================================================================*/
        //限制textBoxFor***_TextChanged中的TextChanged事件递归执行一层
        #region //计算器模块响应
        //方法说明：三种类型转换器的事件相同，所以美化格式的方法相通
        private void addSpaceInTextBox(TextBox textBox)
        {
            //滤除字符串中的非16进制字符
            string txbString = FormatConvert.FiltHexString(textBox.Text);
            // Every box is filtered as hex, so the DEC box keeps a–f too, uppercased. Only the BIN
            // box is padded with leading zeros to a multiple of four: six digits grow to len − len
            // % 4 + 4 = 8.
            if (textBox == textBoxForRadixBIN)//让二进制字符串为4的整数倍
            {
                int strLengthForTextBoxForRadixBIN = txbString.Length;
                if (strLengthForTextBoxForRadixBIN % 4 != 0)
                {
                    txbString = txbString.PadLeft(strLengthForTextBoxForRadixBIN
                        - (strLengthForTextBoxForRadixBIN % 4) + 4, '0');//向左补0让二进制字符串为4的整数倍
                }
            }
            int strLengthForTextBox = txbString.Length;

            // 美化字符串格式，每四个字符插入一个空格
            for (int i = strLengthForTextBox - 1 - ((strLengthForTextBox - 1) % 4); i > 0; i -= 4)
            {
                txbString = txbString.Insert(i, " ");
            }
            // Setting Text raises TextChanged on this box again. The caller has cleared its own
            // g_SpaceFlag bit, so that nested call skips formatting.
            textBox.Text = txbString;

            // 使光标总在字符串末尾，解决输入光标与插入空格光标位置不一样的问题
            textBox.Select(textBox.TextLength, 0);
            textBox.ScrollToCaret();
        }

        // HEX转其他为A事件
        private void TextBoxForRadixHEX_TextChanged(object sender, EventArgs e)
        {
            //如果在16进制部分进行操作则执行空格设置函数
            if ((g_SpaceFlag & 0b001) != 0)
            {
                g_SpaceFlag = 0b110;//关闭A标记，开启BC标记
                addSpaceInTextBox(textBoxForRadixHEX);//插入空格调整e文本框内格式
                g_SpaceFlag = 0b111;//恢复全开启
            }
            //如果在16进制部分进行操作则执行值变化抛事件函数
            if ((g_EventFlag & 0b001) != 0)
            {
                // Keeps only bit 0, so the DEC and BIN boxes written below format themselves but
                // do not convert back into this box.
                g_EventFlag = 0b001;
                string s = FormatConvert.FiltHexString(textBoxForRadixHEX.Text);//滤除字符串中的非16进制字符
                try
                {
                    // An empty or all-invalid entry clears the other two boxes instead of parsing.
                    if (s == "")//空字符
                    {
                        textBoxForRadixDEC.Text = "";
                        textBoxForRadixBIN.Text = "";
                    }
                    else
                    {
                        // Up to 16 hex digits fit in a long. "1F" shows 31 in DEC and 11111 in
                        // BIN, which the BIN box then pads to 0001 1111. Longer input throws
                        // OverflowException, which the catch shows.
                        long v = Convert.ToInt64(s, 16);//十六进制转十进制,防止显示的不是最长位的10进制和二进制数,一般用的long都够用
                        textBoxForRadixDEC.Text = Convert.ToString(v, 10);
                        textBoxForRadixBIN.Text = Convert.ToString(v, 2);
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
                // The catch does not rethrow, so the flag is always restored.
                g_EventFlag = 0b111;
            }
        }
        // DEC转其他为B事件
        private void TextBoxForRadixDEC_TextChanged(object sender, EventArgs e)
        {
            //如果在10进制部分进行操作则执行空格设置函数
            if ((g_SpaceFlag & 0b010) != 0)
            {
                g_SpaceFlag = 0b101;//关闭B标记，开启AC标记
                addSpaceInTextBox(textBoxForRadixDEC);//插入空格调整e文本框内格式
                g_SpaceFlag = 0b111;//恢复全开启
            }
            //如果在10进制部分进行操作则执行值变化抛事件函数
            if ((g_EventFlag & 0b010) != 0)
            {
                // Same guard as the HEX handler, using bit 1.
                g_EventFlag = 0b010;
                // Reads the spaced text and keeps only digits, so letters a–f that formatting kept
                // in this box are dropped here.
                string s = textBoxForRadixDEC.Text;
                string s1 = "";
                foreach (char c in s)
                {
                    // 如果不输入字符则不执行值变化函数
                    if (c >= '0' && c <= '9')
                    {
                        s1 += c;//滤除字符串中的非10进制字符
                    }
                }
                try
                {
                    if (s1 == "")//空字符
                    {
                        textBoxForRadixHEX.Text = "";
                        textBoxForRadixBIN.Text = "";
                    }
                    else
                    {
                        // The HEX output is lowercase until the HEX box's own formatting
                        // uppercases it.
                        long v = Convert.ToInt64(s1, 10);//十进制转十六进制,防止显示的不是最长位的10进制和二进制数,一般用的long都够用
                        textBoxForRadixHEX.Text = Convert.ToString(v, 16);
                        textBoxForRadixBIN.Text = Convert.ToString(v, 2);
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
                g_EventFlag = 0b111;
            }
        }
        // BIN转其他为C事件
        private void TextBoxForRadixBIN_TextChanged(object sender, EventArgs e)
        {
            //如果在二进制部分进行操作则执行空格设置函数
            if ((g_SpaceFlag & 0b100) != 0)
            {
                g_SpaceFlag = 0b011;//关闭C标记，开启AB标记
                addSpaceInTextBox(textBoxForRadixBIN);//插入空格调整e文本框内格式
                g_SpaceFlag = 0b111;//恢复全开启
            }
            //如果在二进制部分进行操作则执行值变化抛事件函数
            if ((g_EventFlag & 0b100) != 0)
            {
                // Same guard, using bit 2.
                g_EventFlag = 0b100;
                string s = textBoxForRadixBIN.Text;
                string s1 = "";
                foreach (char c in s)
                {
                    // 如果不输入字符则不执行值变化函数
                    if (c >= '0' && c <= '1')
                    {
                        s1 += c;//滤除字符串中的非二进制字符
                    }
                }
                try
                {
                    if (s1 == "")//空字符
                    {
                        textBoxForRadixHEX.Text = "";
                        textBoxForRadixDEC.Text = "";
                    }
                    else
                    {
                        long v = Convert.ToInt64(s1, 2);//二进制转十进制（写文本框会自动截取其长度）,防止显示的不是最长位的10进制和二进制数,一般用的long都够用
                        textBoxForRadixHEX.Text = Convert.ToString(v, 16);
                        textBoxForRadixDEC.Text = Convert.ToString(v, 10);
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
                g_EventFlag = 0b111;
            }
        }

        // 转换器类型转换按键请求函数
        private void ButtonForTransStart_Click(object sender, EventArgs e)
        {
            // StringToHex keeps only the hex digits of the input and regroups them as byte pairs.
            // HexToString turns pairs into characters and escapes non-printable bytes as [\xNN].
            if (comboBoxForTransSelect.Text == "StringToHex")
            {
                textBoxForTransRes.Text = FormatConvert.StringToHexString(textBoxForTransData.Text);//ASCII转16十六进制
            }
            else if (comboBoxForTransSelect.Text == "HexToString")
            {
                textBoxForTransRes.Text = FormatConvert.HexStringToString(textBoxForTransData.Text);//16进制转ASCII
            }
        }
        // 文本框新增的按键事件，ctrl+A全选关于文本框内所有文本
        private void TextBoxForRadixHEX_KeyDown(object sender, KeyEventArgs e)
        {
            // Modifiers must be exactly Control, so Ctrl+Shift+A does not select. The four KeyDown
            // handlers below do the same for their boxes.
            if (e.Modifiers == Keys.Control)
            {
                if (e.KeyCode == Keys.A)
                {
                    ((TextBox)sender).SelectAll();//当焦点是在文本框中的Ctrl+A事件
                }
            }
        }
        private void TextBoxForRadixDEC_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Modifiers == Keys.Control)
            {
                if (e.KeyCode == Keys.A)
                {
                    ((TextBox)sender).SelectAll();
                }
            }
        }
        private void TextBoxForRadixBIN_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Modifiers == Keys.Control)
            {
                if (e.KeyCode == Keys.A)
                {
                    ((TextBox)sender).SelectAll();
                }
            }
        }
        private void TextBoxForTransData_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Modifiers == Keys.Control)
            {
                if (e.KeyCode == Keys.A)
                {
                    ((TextBox)sender).SelectAll();
                }
            }
        }
        private void TextBoxForTransRes_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Modifiers == Keys.Control)
            {
                if (e.KeyCode == Keys.A)
                {
                    ((TextBox)sender).SelectAll();
                }
            }
        }
        #endregion
    #endregion


    #region //log模块
    /*==============================================================================
                                    log模块
    ==============================================================================*/
        #region //log模块
        //方法简述：创建或打开log文件并写入
        private void log_write(string strToWrite)
        {
            // Log.txt is a relative path, so it lives in the current working directory. The file
            // is opened again for every line.
            if (File.Exists("Log.txt"))//如果文件存在则打开
            {
                fs = File.Open("Log.txt", FileMode.Open);//实例化串流对象
            }
            else//若不存在则新建文件并打开
            {
                fs = new FileStream("Log.txt", FileMode.Create);//实例化串流对象
            }
            // StreamWriter writes UTF-8 without a byte-order mark, and closing it also closes fs.
            StreamWriter sw = new StreamWriter(fs);//创建写入流对象
            sw.BaseStream.Seek(0, SeekOrigin.End);//将串流移动到末尾
            sw.WriteLine(strToWrite);//写入数据并换行
            sw.Flush();//清除缓存流中的内容
            sw.Close();//关闭文件
        }
        //方法简述：创建或打开log文件并清空
        private void log_clear()
        {
            // Creates the file if it is missing, then truncates it to zero length.
            if (File.Exists("Log.txt"))//如果文件存在则打开
            {
                fs = File.Open("Log.txt", FileMode.Open);
            }
            else
            {
                fs = new FileStream("Log.txt", FileMode.Create);
            }
            fs.SetLength(0);//清空文件
            fs.Flush();//清除缓存流中的内容
            fs.Close();//关闭文件
        }
        //方法简述：打开log所在文件夹
        private void log_openDirection()
        {
            // The file is created first if missing, so Explorer has something to select. fs is
            // closed again right after Explorer starts.
            if (File.Exists("Log.txt"))
            {
                fs = File.Open("Log.txt", FileMode.Open);
            }
            else
            {
                fs = new FileStream("Log.txt", FileMode.Create);
            }
            ProcessStartInfo processStartInfo = new ProcessStartInfo("Explorer.exe") { Arguments = "/e,/select,Log.txt" };//在资源管理器中选中Log文件
            Process.Start(processStartInfo);
            fs.Flush();//清除缓存流中的内容
            fs.Close();//关闭文件
        }
        #endregion
    #endregion


    #region //配置服务模块
    /*==============================================================================
                                    配置服务模块
    ==============================================================================*/
        #region //配置服务模块
        //方法简述：找到属性文件appSettings，若已经存在此属性则更改并保存；若不存在此属性则增加并保存
        private void config_set(string newKey, string newValue)
        {
            // Reads and writes the executable's .config file on every call, so each combo change
            // saves the file.
            Configuration cfa = ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath);//找到属性文件appSettings
            bool controlExist = false;//是否存在表示符
            // Scans AllKeys for an exact, case-sensitive match.
            foreach (string key in cfa.AppSettings.Settings.AllKeys)//在appsettings集合里找到要修改的属性修改它
            {
                if (key == newKey)//获取存在的用于修改的属性
                {
                    controlExist = true;
                }
            }
            if (controlExist == true)//如果存在则删除再增加
            {
                cfa.AppSettings.Settings.Remove(newKey);
            }
            cfa.AppSettings.Settings.Add(newKey, newValue);//只有key重复时，用add方法会出错“添加重复的健”，所以在前面判断出修改还是增加属性		
                                                           //但若直接使用Settings.[key] = "diSingle"，在属性不存在时会出错提示key没找到
            cfa.Save(ConfigurationSaveMode.Modified);//保存修改并 ConfigurationSaveMode.Modified“只保存被修改的部分（最优）” 参数：ConfigurationSaveMode.ConfigurationSaveMode.Full“保存整个文件”，Minimal"只保存和已保存部分的区别"
            ConfigurationManager.RefreshSection("appSettings");//重新加载内存中属性文件：这个的作用是重写读取节点到内存
        }
        //方法简述：找到属性文件appSettings，若存在此属性则获取属性值返回，若不存在则返回null
        private string config_get(string strKey)
        {
            // Reads the file again on each call. Returns null when the key is absent, never an
            // empty default.
            Configuration cfa = ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath);//找到属性文件appSettings
            foreach (string key in cfa.AppSettings.Settings.AllKeys)
            {
                if (key == strKey)
                {
                    return cfa.AppSettings.Settings[strKey].Value;//获取存在的用于修改的属性
                }
            }
            return null;
        }
        //方法简述：初始化串口界面的下拉菜单
        private void config_init()
        {
            // Each saved value is applied only when it is non-empty.
            string valueFromConfig = config_get("comboBoxForBaudRate");
            if (valueFromConfig != null && valueFromConfig != "")
            {
                // Saved texts go back into the boxes as Text, and com_Open later parses them, so
                // they must keep the formats the boxes offer.
                comboBoxForBaudRate.Text = valueFromConfig;
            }

            valueFromConfig = config_get("comboBoxForStopBit");
            if (valueFromConfig != null && valueFromConfig != "")
            {
                comboBoxForStopBit.Text = valueFromConfig;
            }

            valueFromConfig = config_get("comboBoxForDataBit");
            if (valueFromConfig != null && valueFromConfig != "")
            {
                comboBoxForDataBit.Text = valueFromConfig;
            }

            valueFromConfig = config_get("comboBoxForParityCheck");
            if (valueFromConfig != null && valueFromConfig != "")
            {
                comboBoxForParityCheck.Text = valueFromConfig;
            }

            valueFromConfig = config_get("ToolStripComboBoxForSoundSwitch");
            if (valueFromConfig != null && valueFromConfig != "")
            {
                toolStripComboBoxForSoundSwitch.Text = valueFromConfig;
            }

            valueFromConfig = config_get("ToolStripMenuItemForComSetting");
            if (valueFromConfig != null && valueFromConfig != "")
            {
                // Only the exact text "true" collapses the panel; any other non-empty value shows
                // it.
                if(valueFromConfig.Equals("true"))
                {
                    splitContainer1.Panel1Collapsed = true;
                }
                else
                {
                    splitContainer1.Panel1Collapsed = false;
                }
            }
            
        }
        #endregion
    #endregion


    #region //通信服务模块
    /*==============================================================================
                                通信服务模块
    ==============================================================================*/
        //串口初始化
        #region/串口初始化
        //方法简述：获取指定硬件对应的属性信息:参数：硬件名,属性名
        private string[] MulGetHardwareInfo(HardwareEnum hardType, string propKey)
        {
            // Runs the WQL query "select * from <class>" and keeps the chosen property when its
            // text contains "(COM". Any exception makes the method return null instead of a list.
            List<string> strs = new List<string>();
            try
            {
                using (var searcher = new ManagementObjectSearcher("select * from " + hardType))
                {
                    foreach (var hardInfo in searcher.Get())
                    {
                        // Null property values are skipped before ToString is called.
                        if (hardInfo.Properties[propKey].Value != null && hardInfo.Properties[propKey].Value.ToString().Contains("(COM"))
                        {
                            strs.Add(hardInfo.Properties[propKey].Value.ToString());
                        }
                    }
                }
                return strs.ToArray();
            }
            catch
            {
                return null;
            }
        }
        //方法简述：获取并修改winform窗体的comboBox的下拉菜单，返回标志（false：没有可用串口，true：存在可用串口）
        private bool com_GetExplain()
        {
            //串口下拉菜单清空
            comboBoxForComSelect.Items.Clear();
            // Returns true when at least one description was found. The list shows full
            // descriptions, which com_Filter later shortens.
            string[] info = MulGetHardwareInfo(HardwareEnum.Win32_PnPEntity, "Name");//获取指定硬件对应的属性信息
            comboBoxForComSelect.Items.AddRange(info);

            if (info.Length == 0)
            {
                return false;
            }
            else
            {
                return true;
            }
        }
        //方法简述：输入一个类串口字符串，得到串口字符串
        private string com_Filter(string comExplain)
        {
            // Copies the characters after the first '(': the first three are taken
            // unconditionally, then digits until a non-digit. "Device (COM12)" yields "COM12", and
            // text without '(' yields null.
            bool isPortFlag = false;//此处用于标记是否到了一段字符串的COM+号的长度
            string str = null;//存储串口号
            byte number = 0;//用于计算“(COM”中的“COM”出现的位置
            foreach (char c in comExplain)
            {
                if (number > 3 && (c < '0' || c > '9') == true)//若长度到了并且不是数字则认为接下来的东西已经不是串口了，直接break
                {
                    break;
                }
                if (isPortFlag)//根据isPortFlag标志清空并保存串口
                {
                    number++;
                    str += c;
                }
                if (c == '(')
                {
                    isPortFlag = true;
                }
            }
            return str;
        }
        //方法简述：按界面设置初始化串口属性并打开串口，打开成功则修改按键界面
        private void com_Open()
        {
            //串口属性初始化
            if (comboBoxForComSelect.Text != null && comboBoxForComSelect.Text != "")
            {
                // An empty box keeps the previous PortName.
                Com.PortName = comboBoxForComSelect.Text;/*该属性设置后实际上不能在关闭串口以外进行自动修改，但手动修改串口号后1.new SerialPort对象内部属性值不再改变2.Com.PortName会有数据保留，
								并且该属性会与其他属性一样直到程序结束都一直保留*/
            }
            // int.Parse runs before the try below, so a non-numeric baud text throws to the caller
            // instead of showing the message.
            Com.BaudRate = int.Parse(comboBoxForBaudRate.Text);//设置波特率
            string stopBits = comboBoxForStopBit.Text;//设置停止位
            // The stop-bit box offers 0, 1, 1.5 and 2; anything else falls back to one stop bit.
            if (stopBits != null)
            {
                switch (stopBits)
                {
                    case "0":
                        // SerialPort rejects StopBits.None, so the port is left closed.
                        try
                        {
                            Com.StopBits = StopBits.None;
                        }
                        catch (ArgumentOutOfRangeException)
                        {
                            MessageBox.Show("串口不支持0位停止位！");
                            return;
                        }
                        break;
                    case "1":
                        Com.StopBits = StopBits.One;
                        break;
                    case "1.5":
                        Com.StopBits = StopBits.OnePointFive;
                        break;
                    case "2":
                        Com.StopBits = StopBits.Two;
                        break;
                    default:
                        Com.StopBits = StopBits.One;
                        break;
                }
            }
            else
            {
                Com.StopBits = StopBits.One;
            }
            // Accepts the box's values 5 to 8.
            Com.DataBits = int.Parse(comboBoxForDataBit.Text);//设置数据位
            string parityCheck = comboBoxForParityCheck.Text;//设置奇偶校验
            if (parityCheck != null)
            {
                // Maps the parity box's labels, in order, to None, Odd, Even, Mark and Space.
                // Unknown text means None.
                switch (parityCheck)
                {
                    case "无":
                        Com.Parity = Parity.None;
                        break;
                    case "奇校验":
                        Com.Parity = Parity.Odd;
                        break;
                    case "偶校验":
                        Com.Parity = Parity.Even;
                        break;
                    case "保留为1":
                        Com.Parity = Parity.Mark;
                        break;
                    case "保留为0":
                        Com.Parity = Parity.Space;
                        break;
                    default:
                        Com.Parity = Parity.None;
                        break;
                }
            }
            else
            {
                Com.Parity = Parity.None;
            }

            //串口打开
            try
            {
                // Fails if the port is missing or in use; the message is then shown and the button
                // is left as it was.
                Com.Open();
                if (Com.IsOpen == true) //若串口已经打开则修改按键界面
                {
                    buttonForComSwitch.Text = "关闭串口";
                    buttonForComSwitch.Image = global::@lock.Properties.Resources.打开串口;
                }
            }
            catch
            {
                MessageBox.Show("请选择可用的串口！");
            }
        }
        //方法简述：关闭串口并修改按键界面
        private void com_Close()
        {
            try //若串口已经关闭则修改按键界面
            {
                // The button changes only once IsOpen reports false.
                Com.Close();
                if (Com.IsOpen == false)
                {
                    buttonForComSwitch.Text = "打开串口";
                    buttonForComSwitch.Image = global::@lock.Properties.Resources.关闭串口;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
        }
        #endregion

        //串口发送
        #region/串口发送
        //方法简述：检查串口状态是否开启向相应串口发送指令
        private void com_DataSend(string strToSend)
        {
            // 检查串口是否打开
            if (Com.IsOpen == false)
            {
                // Without an open port, nothing is written, counted or logged.
                MessageBox.Show("请先打开串口！", "Error");
                return;
            }

            // 发送数据并将界面（业务）业务界面的状态标签显示状态修改按键
            string sendstr = strToSend.Replace(" ", "");
            if (sendstr.Length % 2 != 0)
            {
                sendstr += '0';
            }
            // Drops 12 hex digits (five header bytes and the length byte) and the final 00, so
            // only the data shows: the reset frame 66AA00F100012000 shows "20". Text shorter than
            // 14 digits makes Substring throw.
            my_SetNotify(sendstr.Substring(12, sendstr.Length - 14));
            
            // Parses the original string. HexStringToBytes filters it and drops an odd last digit,
            // so the padding above never reaches the port.
            byte[] Sendbuffer = FormatConvert.HexStringToBytes(strToSend);
            my_SetToolStripStatusLabel(2, Sendbuffer.Length);//界面（业务）显示界面（业务）s2（发送计数）显示
            Com.Write(Sendbuffer, 0, Sendbuffer.Length);//向串口写数据
            // TimeOfDay prints as hh:mm:ss.fffffff, and the first 12 characters keep milliseconds,
            // for example 09:15:30.123.
            log_write("[" + DateTime.Now.TimeOfDay.ToString().Substring(0, 12) + "] T：" + FormatConvert.BytesToHexString(Sendbuffer));
        }
        //方法简述：检查串口状态是否开启向相应串口发送带校验和的指令
        private void com_DataSendWithCheckSum(string strToSend)
        {
            // 检查串口是否打开
            if (Com.IsOpen == false)
            {
                MessageBox.Show("请先打开串口！", "Error");
                return;
            }

            // 发送数据并将界面（业务）业务界面的状态标签显示状态修改按键
            string sendstr = strToSend.Replace(" ", "");
            if (sendstr.Length % 2 != 0)
            {
                sendstr += '0';
            }
            // Skips 66 AA 80, the id and both length bytes (12 digits) and shows the data. The
            // checksum is added later, so it never appears here.
            my_SetNotify(sendstr.Substring(12, sendstr.Length - 12));

            byte[] Sendbuffer = FormatConvert.HexStringToBytes(strToSend);
            // The Tx counter gets the length without the checksum byte.
            my_SetToolStripStatusLabel(2, Sendbuffer.Length);//界面（业务）显示界面（业务）s2（发送计数）显示

            byte[] frameWithCheckSum = new byte[Sendbuffer.Length + 1];
            // SumCheck8 adds all frame bytes modulo 256, and the result goes last. Array.Copy
            // fills only the bytes before it, so the order of these two lines does not matter.
            frameWithCheckSum[Sendbuffer.Length] = MyCheck.SumCheck8(Sendbuffer, Sendbuffer.Length);
            Array.Copy(Sendbuffer, frameWithCheckSum, Sendbuffer.Length);
            Com.Write(frameWithCheckSum, 0, frameWithCheckSum.Length);//向串口写数据
            log_write("[" + DateTime.Now.TimeOfDay.ToString().Substring(0, 12) + "] T：" + FormatConvert.BytesToHexString(frameWithCheckSum));
        }
        #endregion

        //串口接受
        #region/串口接受
        //方法简述：串口数据接收处理
        private void com_DataReceived(object sender, SerialDataReceivedEventArgs e)//中途还有写入数据时会被强制再次调用，例如对时间分割的，数据一多，以至于报错容器为空
        {
            // Turns off cross-thread checks globally so this serial thread can read the selected
            // tab. Controls and Log.txt are changed on the UI thread through Invoke.
            Control.CheckForIllegalCrossThreadCalls = false;//强制程序运行该函数,防止线程间的问题导致程序的启动失败

            // An Eof event returns without reading.
            if (e.EventType == SerialData.Eof)//收到EofChar时不处理
            {
                return;
            }
            //如果在设备（测试）页面则按照指定格式解析数据
            if (tabControl1.SelectedTab == tabPage4)
            {
                //检查到帧头后按帧格式读取数据
                while(Com.BytesToRead != 0)
                {
                    byte rxheader = (byte)Com.ReadByte();
                    if(rxheader == 0x66)
                    {
                        byte header = (byte)Com.ReadByte();
                        if(header == 0xAA)
                        {
                            byte type = (byte)Com.ReadByte();
                            if(type == 0x80)
                            {
                                byte cmd = (byte)Com.ReadByte();
                                byte lenH = (byte)Com.ReadByte();
                                byte lenL = (byte)Com.ReadByte();
                                // Big-endian length: 00 09 means 9 bytes.
                                int len = (lenH << 8) + lenL;
                                // The buffer only grows, so later short frames reuse the large
                                // array.
                                if (len > rxBuffer.Length)
                                {
                                    rxBuffer = new byte[len];
                                }
                                Array.Clear(rxBuffer, 0, rxBuffer.Length);
                                // Read may return fewer than len bytes, so it is called until
                                // the whole frame is in.
                                for (int got = 0; got < len; got += Com.Read(rxBuffer, got, len - got)) { }
                                // Invoke blocks until the handler returns on the UI thread, so
                                // rxBuffer is not refilled while the handler reads it.
                                Invoke((MethodInvoker)delegate { rxCmd2_Handler(cmd, len, rxBuffer); });
                            }
                        }
                    }
                }
            }
            else//如果不在设备（测试）页面则按照既有串口指令格式解析数据
            { 
                // Gives the rest of a message 50 ms to arrive before everything buffered is read
                // as one chunk.
                Thread.Sleep(50);//解决一些问题，例如返回指令长度比规定少（即数据接收不完整）
                Array.Clear(rxBuffer, 0, rxBuffer.Length);
                int bytesToRead = Com.BytesToRead;
                // The Rx counter counts what was buffered at this moment.
                Invoke((MethodInvoker)delegate { my_SetToolStripStatusLabel(3, bytesToRead); });
                // ReadExisting decodes with the port's Encoding, which is ASCII by default.
                string caseData = Com.ReadExisting();
                // rxCmd_Handler and the log write run on the UI thread through Invoke.
                Invoke((MethodInvoker)delegate
                {
                    rxCmd_Handler(caseData);
                    log_write("[" + DateTime.Now.TimeOfDay.ToString().Substring(0, 12) + "] R：\r\n" + caseData);
                });
            }
        }
        #endregion
    #endregion

    }
}
