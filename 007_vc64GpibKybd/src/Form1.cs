/*
 * Drives a small bus demo window in which each button handler calls one Module1 routine on board 0
 * and reports the outcome, most of them for the device address held in Module1.addr. Two kinds of
 * shared state tie the handlers together. One is Module1's status word, error code and count,
 * which are read through pointers right after each call. The other is addr, which btnSet and
 * btnFindLstn write and the other handlers read. Every bus handler keeps the same order: reset
 * grays all labels, the Module1 call runs, the ERR bit picks the txtResults message, and
 * ErrorCheck darkens the labels for the bits that are set.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace vc64_GpibKybd
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Builds the controls before anything else, because every handler reads or writes these
        /// controls and would find null fields if they were used before InitializeComponent ran.
        /// </summary>
        public Form1()
        {
            // Also wires each button's Click event to its handler here, so a button does nothing
            // until this call has run.
            InitializeComponent();
        }

        /// <summary>
        /// Called only from Dispose. InitializeComponent never assigns components, so it stays null
        /// and the null check skips the call.
        /// </summary>
        private void DisposeComponents()
        {
            if (components != null)
                components.Dispose();
        }

        /// <summary>
        /// Creates every control, places it, and attaches it to its group box or to the form.
        /// Layout is suspended on the form and on each group until all children are added, and the
        /// picture box is wrapped in BeginInit and EndInit. Each status or error row is a pair of
        /// labels: the name sits at x 6 and the code or hex mask sits on the right. The pairs start
        /// ControlDark, and reset later switches them to Gray. The picture comes from the form's
        /// resources under the key "ImageICS.Image".
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            this.groupBox8 = new System.Windows.Forms.GroupBox();
            this.ckAuto = new System.Windows.Forms.CheckBox();
            this.btnRead = new System.Windows.Forms.Button();
            this.txtResults = new System.Windows.Forms.TextBox();
            this.groupBox7 = new System.Windows.Forms.GroupBox();
            this.txtSend = new System.Windows.Forms.TextBox();
            this.btnSend = new System.Windows.Forms.Button();
            this.groupBox6 = new System.Windows.Forms.GroupBox();
            this.btnSet = new System.Windows.Forms.Button();
            this.txtAddr = new System.Windows.Forms.TextBox();
            this.btnExit = new System.Windows.Forms.Button();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.btnSendRST = new System.Windows.Forms.Button();
            this.btnSendCLS = new System.Windows.Forms.Button();
            this.btnFindLstn = new System.Windows.Forms.Button();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.btnSendIFC = new System.Windows.Forms.Button();
            this.btnDevClr = new System.Windows.Forms.Button();
            this.btnSPoll = new System.Windows.Forms.Button();
            this.btnTrigger = new System.Windows.Forms.Button();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.iberrETAB1 = new System.Windows.Forms.Label();
            this.iberrESRQ1 = new System.Windows.Forms.Label();
            this.iberrESTB1 = new System.Windows.Forms.Label();
            this.iberrEBUS1 = new System.Windows.Forms.Label();
            this.iberrEFSO1 = new System.Windows.Forms.Label();
            this.iberrECAP1 = new System.Windows.Forms.Label();
            this.iberrEOIP1 = new System.Windows.Forms.Label();
            this.iberrENEB1 = new System.Windows.Forms.Label();
            this.iberrEABO1 = new System.Windows.Forms.Label();
            this.iberrESAC1 = new System.Windows.Forms.Label();
            this.iberrEARG1 = new System.Windows.Forms.Label();
            this.iberrEADR1 = new System.Windows.Forms.Label();
            this.iberrENOL1 = new System.Windows.Forms.Label();
            this.iberrECIC1 = new System.Windows.Forms.Label();
            this.iberrEDVR1 = new System.Windows.Forms.Label();
            this.iberrETAB = new System.Windows.Forms.Label();
            this.iberrESRQ = new System.Windows.Forms.Label();
            this.iberrESTB = new System.Windows.Forms.Label();
            this.iberrEBUS = new System.Windows.Forms.Label();
            this.iberrEFSO = new System.Windows.Forms.Label();
            this.iberrECAP = new System.Windows.Forms.Label();
            this.iberrEOIP = new System.Windows.Forms.Label();
            this.iberrENEB = new System.Windows.Forms.Label();
            this.iberrEABO = new System.Windows.Forms.Label();
            this.iberrESAC = new System.Windows.Forms.Label();
            this.iberrEARG = new System.Windows.Forms.Label();
            this.iberrEADR = new System.Windows.Forms.Label();
            this.iberrENOL = new System.Windows.Forms.Label();
            this.iberrECIC = new System.Windows.Forms.Label();
            this.iberrEDVR = new System.Windows.Forms.Label();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.ibstaDCAS1 = new System.Windows.Forms.Label();
            this.ibstaDTAS1 = new System.Windows.Forms.Label();
            this.ibstaLACS1 = new System.Windows.Forms.Label();
            this.ibstaTACS1 = new System.Windows.Forms.Label();
            this.ibstaATN1 = new System.Windows.Forms.Label();
            this.ibstaCIC1 = new System.Windows.Forms.Label();
            this.ibstaRREM1 = new System.Windows.Forms.Label();
            this.ibstaLOK1 = new System.Windows.Forms.Label();
            this.ibstaCMPL1 = new System.Windows.Forms.Label();
            this.ibstaRQS1 = new System.Windows.Forms.Label();
            this.ibstaSRQI1 = new System.Windows.Forms.Label();
            this.ibstaEND1 = new System.Windows.Forms.Label();
            this.ibstaTIMO1 = new System.Windows.Forms.Label();
            this.ibstaERR1 = new System.Windows.Forms.Label();
            this.ibstaDCAS = new System.Windows.Forms.Label();
            this.ibstaDTAS = new System.Windows.Forms.Label();
            this.ibstaLACS = new System.Windows.Forms.Label();
            this.ibstaTACS = new System.Windows.Forms.Label();
            this.ibstaATN = new System.Windows.Forms.Label();
            this.ibstaCIC = new System.Windows.Forms.Label();
            this.ibstaRREM = new System.Windows.Forms.Label();
            this.ibstaLOK = new System.Windows.Forms.Label();
            this.ibstaCMPL = new System.Windows.Forms.Label();
            this.ibstaRQS = new System.Windows.Forms.Label();
            this.ibstaSRQI = new System.Windows.Forms.Label();
            this.ibstaEND = new System.Windows.Forms.Label();
            this.ibstaTIMO = new System.Windows.Forms.Label();
            this.ibstaERR = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.txtIberr = new System.Windows.Forms.TextBox();
            this.txtIbsta = new System.Windows.Forms.TextBox();
            this.ImageICS = new System.Windows.Forms.PictureBox();
            this.groupBox8.SuspendLayout();
            this.groupBox7.SuspendLayout();
            this.groupBox6.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ImageICS)).BeginInit();
            this.SuspendLayout();
            this.groupBox8.Controls.Add(this.ckAuto);
            this.groupBox8.Controls.Add(this.btnRead);
            this.groupBox8.Controls.Add(this.txtResults);
            this.groupBox8.Location = new System.Drawing.Point(12, 134);
            this.groupBox8.Name = "groupBox8";
            this.groupBox8.Size = new System.Drawing.Size(334, 172);
            this.groupBox8.TabIndex = 38;
            this.groupBox8.TabStop = false;
            this.groupBox8.Text = "Device Response";
            this.groupBox8.Enter += new System.EventHandler(this.groupBox8_Enter);
            this.ckAuto.AutoSize = true;
            this.ckAuto.Location = new System.Drawing.Point(19, 23);
            this.ckAuto.Name = "ckAuto";
            this.ckAuto.Size = new System.Drawing.Size(79, 17);
            this.ckAuto.TabIndex = 11;
            this.ckAuto.Text = "Auto Query";
            this.ckAuto.UseVisualStyleBackColor = true;
            this.btnRead.Location = new System.Drawing.Point(194, 19);
            this.btnRead.Name = "btnRead";
            this.btnRead.Size = new System.Drawing.Size(134, 23);
            this.btnRead.TabIndex = 10;
            this.btnRead.Text = "Read Device Response";
            this.btnRead.UseVisualStyleBackColor = true;
            this.btnRead.Click += new System.EventHandler(this.btnRead_Click);
            this.txtResults.Location = new System.Drawing.Point(6, 57);
            this.txtResults.Multiline = true;
            this.txtResults.Name = "txtResults";
            this.txtResults.Size = new System.Drawing.Size(322, 109);
            this.txtResults.TabIndex = 9;
            this.groupBox7.Controls.Add(this.txtSend);
            this.groupBox7.Controls.Add(this.btnSend);
            this.groupBox7.Location = new System.Drawing.Point(12, 76);
            this.groupBox7.Name = "groupBox7";
            this.groupBox7.Size = new System.Drawing.Size(334, 52);
            this.groupBox7.TabIndex = 37;
            this.groupBox7.TabStop = false;
            this.groupBox7.Text = "Device Commands";
            this.txtSend.Location = new System.Drawing.Point(16, 19);
            this.txtSend.Name = "txtSend";
            this.txtSend.Size = new System.Drawing.Size(231, 20);
            this.txtSend.TabIndex = 15;
            this.btnSend.Location = new System.Drawing.Point(253, 17);
            this.btnSend.Name = "btnSend";
            this.btnSend.Size = new System.Drawing.Size(75, 23);
            this.btnSend.TabIndex = 14;
            this.btnSend.Text = "Send";
            this.btnSend.UseVisualStyleBackColor = true;
            this.btnSend.Click += new System.EventHandler(this.btnSend_Click);
            this.groupBox6.Controls.Add(this.btnSet);
            this.groupBox6.Controls.Add(this.txtAddr);
            this.groupBox6.Location = new System.Drawing.Point(12, 11);
            this.groupBox6.Name = "groupBox6";
            this.groupBox6.Size = new System.Drawing.Size(174, 59);
            this.groupBox6.TabIndex = 36;
            this.groupBox6.TabStop = false;
            this.groupBox6.Text = "Device Address";
            this.btnSet.Location = new System.Drawing.Point(83, 20);
            this.btnSet.Name = "btnSet";
            this.btnSet.Size = new System.Drawing.Size(56, 24);
            this.btnSet.TabIndex = 20;
            this.btnSet.Text = "Set";
            this.btnSet.UseVisualStyleBackColor = true;
            this.btnSet.Click += new System.EventHandler(this.btnSet_Click);
            this.txtAddr.Location = new System.Drawing.Point(16, 20);
            this.txtAddr.Multiline = true;
            this.txtAddr.Name = "txtAddr";
            this.txtAddr.Size = new System.Drawing.Size(33, 24);
            this.txtAddr.TabIndex = 7;
            this.btnExit.Location = new System.Drawing.Point(221, 344);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(100, 28);
            this.btnExit.TabIndex = 34;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            this.groupBox4.Controls.Add(this.btnSendRST);
            this.groupBox4.Controls.Add(this.btnSendCLS);
            this.groupBox4.Controls.Add(this.btnFindLstn);
            this.groupBox4.Location = new System.Drawing.Point(461, 11);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(100, 143);
            this.groupBox4.TabIndex = 33;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "488.2 Cmds";
            this.btnSendRST.Location = new System.Drawing.Point(14, 48);
            this.btnSendRST.Name = "btnSendRST";
            this.btnSendRST.Size = new System.Drawing.Size(75, 23);
            this.btnSendRST.TabIndex = 16;
            this.btnSendRST.Text = "Send *RST";
            this.btnSendRST.UseVisualStyleBackColor = true;
            this.btnSendRST.Click += new System.EventHandler(this.btnSendRST_Click);
            this.btnSendCLS.Location = new System.Drawing.Point(14, 77);
            this.btnSendCLS.Name = "btnSendCLS";
            this.btnSendCLS.Size = new System.Drawing.Size(75, 23);
            this.btnSendCLS.TabIndex = 15;
            this.btnSendCLS.Text = "Send *CLS";
            this.btnSendCLS.UseVisualStyleBackColor = true;
            this.btnSendCLS.Click += new System.EventHandler(this.btnSendCLS_Click);
            this.btnFindLstn.Location = new System.Drawing.Point(14, 19);
            this.btnFindLstn.Name = "btnFindLstn";
            this.btnFindLstn.Size = new System.Drawing.Size(75, 23);
            this.btnFindLstn.TabIndex = 8;
            this.btnFindLstn.Text = "FindLstn";
            this.btnFindLstn.UseVisualStyleBackColor = true;
            this.btnFindLstn.Click += new System.EventHandler(this.btnFindLstn_Click);
            this.groupBox3.Controls.Add(this.btnSendIFC);
            this.groupBox3.Controls.Add(this.btnDevClr);
            this.groupBox3.Controls.Add(this.btnSPoll);
            this.groupBox3.Controls.Add(this.btnTrigger);
            this.groupBox3.Location = new System.Drawing.Point(352, 11);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(100, 143);
            this.groupBox3.TabIndex = 32;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "488.1 Cmds";
            this.btnSendIFC.Location = new System.Drawing.Point(14, 19);
            this.btnSendIFC.Name = "btnSendIFC";
            this.btnSendIFC.Size = new System.Drawing.Size(75, 23);
            this.btnSendIFC.TabIndex = 0;
            this.btnSendIFC.Text = "SendIFC";
            this.btnSendIFC.UseVisualStyleBackColor = true;
            this.btnSendIFC.Click += new System.EventHandler(this.btnSendIFC_Click_1);
            this.btnDevClr.Location = new System.Drawing.Point(14, 48);
            this.btnDevClr.Name = "btnDevClr";
            this.btnDevClr.Size = new System.Drawing.Size(75, 23);
            this.btnDevClr.TabIndex = 11;
            this.btnDevClr.Text = "Dev Clear";
            this.btnDevClr.UseVisualStyleBackColor = true;
            this.btnDevClr.Click += new System.EventHandler(this.btnDevClr_Click);
            this.btnSPoll.Location = new System.Drawing.Point(14, 77);
            this.btnSPoll.Name = "btnSPoll";
            this.btnSPoll.Size = new System.Drawing.Size(75, 23);
            this.btnSPoll.TabIndex = 12;
            this.btnSPoll.Text = "Serial Poll";
            this.btnSPoll.UseVisualStyleBackColor = true;
            this.btnSPoll.Click += new System.EventHandler(this.btnSPoll_Click);
            this.btnTrigger.Location = new System.Drawing.Point(14, 106);
            this.btnTrigger.Name = "btnTrigger";
            this.btnTrigger.Size = new System.Drawing.Size(75, 23);
            this.btnTrigger.TabIndex = 13;
            this.btnTrigger.Text = "Trigger";
            this.btnTrigger.UseVisualStyleBackColor = true;
            this.btnTrigger.Click += new System.EventHandler(this.btnTrigger_Click);
            this.groupBox2.Controls.Add(this.iberrETAB1);
            this.groupBox2.Controls.Add(this.iberrESRQ1);
            this.groupBox2.Controls.Add(this.iberrESTB1);
            this.groupBox2.Controls.Add(this.iberrEBUS1);
            this.groupBox2.Controls.Add(this.iberrEFSO1);
            this.groupBox2.Controls.Add(this.iberrECAP1);
            this.groupBox2.Controls.Add(this.iberrEOIP1);
            this.groupBox2.Controls.Add(this.iberrENEB1);
            this.groupBox2.Controls.Add(this.iberrEABO1);
            this.groupBox2.Controls.Add(this.iberrESAC1);
            this.groupBox2.Controls.Add(this.iberrEARG1);
            this.groupBox2.Controls.Add(this.iberrEADR1);
            this.groupBox2.Controls.Add(this.iberrENOL1);
            this.groupBox2.Controls.Add(this.iberrECIC1);
            this.groupBox2.Controls.Add(this.iberrEDVR1);
            this.groupBox2.Controls.Add(this.iberrETAB);
            this.groupBox2.Controls.Add(this.iberrESRQ);
            this.groupBox2.Controls.Add(this.iberrESTB);
            this.groupBox2.Controls.Add(this.iberrEBUS);
            this.groupBox2.Controls.Add(this.iberrEFSO);
            this.groupBox2.Controls.Add(this.iberrECAP);
            this.groupBox2.Controls.Add(this.iberrEOIP);
            this.groupBox2.Controls.Add(this.iberrENEB);
            this.groupBox2.Controls.Add(this.iberrEABO);
            this.groupBox2.Controls.Add(this.iberrESAC);
            this.groupBox2.Controls.Add(this.iberrEARG);
            this.groupBox2.Controls.Add(this.iberrEADR);
            this.groupBox2.Controls.Add(this.iberrENOL);
            this.groupBox2.Controls.Add(this.iberrECIC);
            this.groupBox2.Controls.Add(this.iberrEDVR);
            this.groupBox2.Location = new System.Drawing.Point(463, 162);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(98, 210);
            this.groupBox2.TabIndex = 30;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Iberr";
            this.iberrETAB1.AutoSize = true;
            this.iberrETAB1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrETAB1.Location = new System.Drawing.Point(67, 194);
            this.iberrETAB1.Name = "iberrETAB1";
            this.iberrETAB1.Size = new System.Drawing.Size(19, 13);
            this.iberrETAB1.TabIndex = 29;
            this.iberrETAB1.Text = "20";
            this.iberrESRQ1.AutoSize = true;
            this.iberrESRQ1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrESRQ1.Location = new System.Drawing.Point(67, 183);
            this.iberrESRQ1.Name = "iberrESRQ1";
            this.iberrESRQ1.Size = new System.Drawing.Size(19, 13);
            this.iberrESRQ1.TabIndex = 28;
            this.iberrESRQ1.Text = "16";
            this.iberrESTB1.AutoSize = true;
            this.iberrESTB1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrESTB1.Location = new System.Drawing.Point(67, 170);
            this.iberrESTB1.Name = "iberrESTB1";
            this.iberrESTB1.Size = new System.Drawing.Size(19, 13);
            this.iberrESTB1.TabIndex = 27;
            this.iberrESTB1.Text = "15";
            this.iberrEBUS1.AutoSize = true;
            this.iberrEBUS1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEBUS1.Location = new System.Drawing.Point(67, 157);
            this.iberrEBUS1.Name = "iberrEBUS1";
            this.iberrEBUS1.Size = new System.Drawing.Size(19, 13);
            this.iberrEBUS1.TabIndex = 26;
            this.iberrEBUS1.Text = "14";
            this.iberrEFSO1.AutoSize = true;
            this.iberrEFSO1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEFSO1.Location = new System.Drawing.Point(67, 144);
            this.iberrEFSO1.Name = "iberrEFSO1";
            this.iberrEFSO1.Size = new System.Drawing.Size(19, 13);
            this.iberrEFSO1.TabIndex = 25;
            this.iberrEFSO1.Text = "12";
            this.iberrECAP1.AutoSize = true;
            this.iberrECAP1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrECAP1.Location = new System.Drawing.Point(67, 131);
            this.iberrECAP1.Name = "iberrECAP1";
            this.iberrECAP1.Size = new System.Drawing.Size(19, 13);
            this.iberrECAP1.TabIndex = 24;
            this.iberrECAP1.Text = "11";
            this.iberrEOIP1.AutoSize = true;
            this.iberrEOIP1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEOIP1.Location = new System.Drawing.Point(67, 118);
            this.iberrEOIP1.Name = "iberrEOIP1";
            this.iberrEOIP1.Size = new System.Drawing.Size(19, 13);
            this.iberrEOIP1.TabIndex = 23;
            this.iberrEOIP1.Text = "10";
            this.iberrENEB1.AutoSize = true;
            this.iberrENEB1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrENEB1.Location = new System.Drawing.Point(67, 105);
            this.iberrENEB1.Name = "iberrENEB1";
            this.iberrENEB1.Size = new System.Drawing.Size(13, 13);
            this.iberrENEB1.TabIndex = 22;
            this.iberrENEB1.Text = "7";
            this.iberrEABO1.AutoSize = true;
            this.iberrEABO1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEABO1.Location = new System.Drawing.Point(67, 92);
            this.iberrEABO1.Name = "iberrEABO1";
            this.iberrEABO1.Size = new System.Drawing.Size(13, 13);
            this.iberrEABO1.TabIndex = 21;
            this.iberrEABO1.Text = "6";
            this.iberrESAC1.AutoSize = true;
            this.iberrESAC1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrESAC1.Location = new System.Drawing.Point(67, 79);
            this.iberrESAC1.Name = "iberrESAC1";
            this.iberrESAC1.Size = new System.Drawing.Size(13, 13);
            this.iberrESAC1.TabIndex = 20;
            this.iberrESAC1.Text = "5";
            this.iberrEARG1.AutoSize = true;
            this.iberrEARG1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEARG1.Location = new System.Drawing.Point(67, 66);
            this.iberrEARG1.Name = "iberrEARG1";
            this.iberrEARG1.Size = new System.Drawing.Size(13, 13);
            this.iberrEARG1.TabIndex = 19;
            this.iberrEARG1.Text = "4";
            this.iberrEADR1.AutoSize = true;
            this.iberrEADR1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEADR1.Location = new System.Drawing.Point(67, 53);
            this.iberrEADR1.Name = "iberrEADR1";
            this.iberrEADR1.Size = new System.Drawing.Size(13, 13);
            this.iberrEADR1.TabIndex = 18;
            this.iberrEADR1.Text = "3";
            this.iberrENOL1.AutoSize = true;
            this.iberrENOL1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrENOL1.Location = new System.Drawing.Point(67, 40);
            this.iberrENOL1.Name = "iberrENOL1";
            this.iberrENOL1.Size = new System.Drawing.Size(13, 13);
            this.iberrENOL1.TabIndex = 17;
            this.iberrENOL1.Text = "2";
            this.iberrECIC1.AutoSize = true;
            this.iberrECIC1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrECIC1.Location = new System.Drawing.Point(67, 27);
            this.iberrECIC1.Name = "iberrECIC1";
            this.iberrECIC1.Size = new System.Drawing.Size(13, 13);
            this.iberrECIC1.TabIndex = 16;
            this.iberrECIC1.Text = "1";
            this.iberrEDVR1.AutoSize = true;
            this.iberrEDVR1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEDVR1.Location = new System.Drawing.Point(67, 14);
            this.iberrEDVR1.Name = "iberrEDVR1";
            this.iberrEDVR1.Size = new System.Drawing.Size(13, 13);
            this.iberrEDVR1.TabIndex = 15;
            this.iberrEDVR1.Text = "0";
            this.iberrETAB.AutoSize = true;
            this.iberrETAB.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrETAB.Location = new System.Drawing.Point(6, 194);
            this.iberrETAB.Name = "iberrETAB";
            this.iberrETAB.Size = new System.Drawing.Size(35, 13);
            this.iberrETAB.TabIndex = 14;
            this.iberrETAB.Text = "ETAB";
            this.iberrESRQ.AutoSize = true;
            this.iberrESRQ.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrESRQ.Location = new System.Drawing.Point(6, 183);
            this.iberrESRQ.Name = "iberrESRQ";
            this.iberrESRQ.Size = new System.Drawing.Size(37, 13);
            this.iberrESRQ.TabIndex = 13;
            this.iberrESRQ.Text = "ESRQ";
            this.iberrESTB.AutoSize = true;
            this.iberrESTB.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrESTB.Location = new System.Drawing.Point(6, 170);
            this.iberrESTB.Name = "iberrESTB";
            this.iberrESTB.Size = new System.Drawing.Size(35, 13);
            this.iberrESTB.TabIndex = 12;
            this.iberrESTB.Text = "ESTB";
            this.iberrEBUS.AutoSize = true;
            this.iberrEBUS.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEBUS.Location = new System.Drawing.Point(6, 157);
            this.iberrEBUS.Name = "iberrEBUS";
            this.iberrEBUS.Size = new System.Drawing.Size(36, 13);
            this.iberrEBUS.TabIndex = 11;
            this.iberrEBUS.Text = "EBUS";
            this.iberrEFSO.AutoSize = true;
            this.iberrEFSO.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEFSO.Location = new System.Drawing.Point(6, 144);
            this.iberrEFSO.Name = "iberrEFSO";
            this.iberrEFSO.Size = new System.Drawing.Size(35, 13);
            this.iberrEFSO.TabIndex = 10;
            this.iberrEFSO.Text = "EFSO";
            this.iberrECAP.AutoSize = true;
            this.iberrECAP.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrECAP.Location = new System.Drawing.Point(6, 131);
            this.iberrECAP.Name = "iberrECAP";
            this.iberrECAP.Size = new System.Drawing.Size(35, 13);
            this.iberrECAP.TabIndex = 9;
            this.iberrECAP.Text = "ECAP";
            this.iberrEOIP.AutoSize = true;
            this.iberrEOIP.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEOIP.Location = new System.Drawing.Point(6, 118);
            this.iberrEOIP.Name = "iberrEOIP";
            this.iberrEOIP.Size = new System.Drawing.Size(32, 13);
            this.iberrEOIP.TabIndex = 8;
            this.iberrEOIP.Text = "EOIP";
            this.iberrENEB.AutoSize = true;
            this.iberrENEB.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrENEB.Location = new System.Drawing.Point(6, 105);
            this.iberrENEB.Name = "iberrENEB";
            this.iberrENEB.Size = new System.Drawing.Size(36, 13);
            this.iberrENEB.TabIndex = 7;
            this.iberrENEB.Text = "ENEB";
            this.iberrEABO.AutoSize = true;
            this.iberrEABO.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEABO.Location = new System.Drawing.Point(6, 92);
            this.iberrEABO.Name = "iberrEABO";
            this.iberrEABO.Size = new System.Drawing.Size(36, 13);
            this.iberrEABO.TabIndex = 6;
            this.iberrEABO.Text = "EABO";
            this.iberrESAC.AutoSize = true;
            this.iberrESAC.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrESAC.Location = new System.Drawing.Point(6, 79);
            this.iberrESAC.Name = "iberrESAC";
            this.iberrESAC.Size = new System.Drawing.Size(35, 13);
            this.iberrESAC.TabIndex = 5;
            this.iberrESAC.Text = "ESAC";
            this.iberrEARG.AutoSize = true;
            this.iberrEARG.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEARG.Location = new System.Drawing.Point(6, 66);
            this.iberrEARG.Name = "iberrEARG";
            this.iberrEARG.Size = new System.Drawing.Size(37, 13);
            this.iberrEARG.TabIndex = 4;
            this.iberrEARG.Text = "EARG";
            this.iberrEADR.AutoSize = true;
            this.iberrEADR.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEADR.Location = new System.Drawing.Point(6, 53);
            this.iberrEADR.Name = "iberrEADR";
            this.iberrEADR.Size = new System.Drawing.Size(37, 13);
            this.iberrEADR.TabIndex = 3;
            this.iberrEADR.Text = "EADR";
            this.iberrENOL.AutoSize = true;
            this.iberrENOL.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrENOL.Location = new System.Drawing.Point(6, 40);
            this.iberrENOL.Name = "iberrENOL";
            this.iberrENOL.Size = new System.Drawing.Size(36, 13);
            this.iberrENOL.TabIndex = 2;
            this.iberrENOL.Text = "ENOL";
            this.iberrECIC.AutoSize = true;
            this.iberrECIC.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrECIC.Location = new System.Drawing.Point(6, 27);
            this.iberrECIC.Name = "iberrECIC";
            this.iberrECIC.Size = new System.Drawing.Size(31, 13);
            this.iberrECIC.TabIndex = 1;
            this.iberrECIC.Text = "ECIC";
            this.iberrEDVR.AutoSize = true;
            this.iberrEDVR.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.iberrEDVR.Location = new System.Drawing.Point(6, 14);
            this.iberrEDVR.Name = "iberrEDVR";
            this.iberrEDVR.Size = new System.Drawing.Size(37, 13);
            this.iberrEDVR.TabIndex = 0;
            this.iberrEDVR.Text = "EDVR";
            this.groupBox1.Controls.Add(this.ibstaDCAS1);
            this.groupBox1.Controls.Add(this.ibstaDTAS1);
            this.groupBox1.Controls.Add(this.ibstaLACS1);
            this.groupBox1.Controls.Add(this.ibstaTACS1);
            this.groupBox1.Controls.Add(this.ibstaATN1);
            this.groupBox1.Controls.Add(this.ibstaCIC1);
            this.groupBox1.Controls.Add(this.ibstaRREM1);
            this.groupBox1.Controls.Add(this.ibstaLOK1);
            this.groupBox1.Controls.Add(this.ibstaCMPL1);
            this.groupBox1.Controls.Add(this.ibstaRQS1);
            this.groupBox1.Controls.Add(this.ibstaSRQI1);
            this.groupBox1.Controls.Add(this.ibstaEND1);
            this.groupBox1.Controls.Add(this.ibstaTIMO1);
            this.groupBox1.Controls.Add(this.ibstaERR1);
            this.groupBox1.Controls.Add(this.ibstaDCAS);
            this.groupBox1.Controls.Add(this.ibstaDTAS);
            this.groupBox1.Controls.Add(this.ibstaLACS);
            this.groupBox1.Controls.Add(this.ibstaTACS);
            this.groupBox1.Controls.Add(this.ibstaATN);
            this.groupBox1.Controls.Add(this.ibstaCIC);
            this.groupBox1.Controls.Add(this.ibstaRREM);
            this.groupBox1.Controls.Add(this.ibstaLOK);
            this.groupBox1.Controls.Add(this.ibstaCMPL);
            this.groupBox1.Controls.Add(this.ibstaRQS);
            this.groupBox1.Controls.Add(this.ibstaSRQI);
            this.groupBox1.Controls.Add(this.ibstaEND);
            this.groupBox1.Controls.Add(this.ibstaTIMO);
            this.groupBox1.Controls.Add(this.ibstaERR);
            this.groupBox1.Location = new System.Drawing.Point(352, 162);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(100, 210);
            this.groupBox1.TabIndex = 29;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Ibsta";
            this.ibstaDCAS1.AutoSize = true;
            this.ibstaDCAS1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaDCAS1.Location = new System.Drawing.Point(71, 184);
            this.ibstaDCAS1.Name = "ibstaDCAS1";
            this.ibstaDCAS1.Size = new System.Drawing.Size(18, 13);
            this.ibstaDCAS1.TabIndex = 27;
            this.ibstaDCAS1.Text = "x1";
            this.ibstaDTAS1.AutoSize = true;
            this.ibstaDTAS1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaDTAS1.Location = new System.Drawing.Point(71, 171);
            this.ibstaDTAS1.Name = "ibstaDTAS1";
            this.ibstaDTAS1.Size = new System.Drawing.Size(18, 13);
            this.ibstaDTAS1.TabIndex = 26;
            this.ibstaDTAS1.Text = "x2";
            this.ibstaLACS1.AutoSize = true;
            this.ibstaLACS1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaLACS1.Location = new System.Drawing.Point(71, 158);
            this.ibstaLACS1.Name = "ibstaLACS1";
            this.ibstaLACS1.Size = new System.Drawing.Size(18, 13);
            this.ibstaLACS1.TabIndex = 25;
            this.ibstaLACS1.Text = "x4";
            this.ibstaTACS1.AutoSize = true;
            this.ibstaTACS1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaTACS1.Location = new System.Drawing.Point(71, 144);
            this.ibstaTACS1.Name = "ibstaTACS1";
            this.ibstaTACS1.Size = new System.Drawing.Size(18, 13);
            this.ibstaTACS1.TabIndex = 24;
            this.ibstaTACS1.Text = "x8";
            this.ibstaATN1.AutoSize = true;
            this.ibstaATN1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaATN1.Location = new System.Drawing.Point(65, 131);
            this.ibstaATN1.Name = "ibstaATN1";
            this.ibstaATN1.Size = new System.Drawing.Size(24, 13);
            this.ibstaATN1.TabIndex = 23;
            this.ibstaATN1.Text = "x10";
            this.ibstaCIC1.AutoSize = true;
            this.ibstaCIC1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaCIC1.Location = new System.Drawing.Point(65, 118);
            this.ibstaCIC1.Name = "ibstaCIC1";
            this.ibstaCIC1.Size = new System.Drawing.Size(24, 13);
            this.ibstaCIC1.TabIndex = 22;
            this.ibstaCIC1.Text = "x20";
            this.ibstaRREM1.AutoSize = true;
            this.ibstaRREM1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaRREM1.Location = new System.Drawing.Point(65, 105);
            this.ibstaRREM1.Name = "ibstaRREM1";
            this.ibstaRREM1.Size = new System.Drawing.Size(24, 13);
            this.ibstaRREM1.TabIndex = 21;
            this.ibstaRREM1.Text = "x40";
            this.ibstaLOK1.AutoSize = true;
            this.ibstaLOK1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaLOK1.Location = new System.Drawing.Point(65, 92);
            this.ibstaLOK1.Name = "ibstaLOK1";
            this.ibstaLOK1.Size = new System.Drawing.Size(24, 13);
            this.ibstaLOK1.TabIndex = 20;
            this.ibstaLOK1.Text = "x80";
            this.ibstaCMPL1.AutoSize = true;
            this.ibstaCMPL1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaCMPL1.Location = new System.Drawing.Point(59, 79);
            this.ibstaCMPL1.Name = "ibstaCMPL1";
            this.ibstaCMPL1.Size = new System.Drawing.Size(30, 13);
            this.ibstaCMPL1.TabIndex = 19;
            this.ibstaCMPL1.Text = "x100";
            this.ibstaRQS1.AutoSize = true;
            this.ibstaRQS1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaRQS1.Location = new System.Drawing.Point(59, 66);
            this.ibstaRQS1.Name = "ibstaRQS1";
            this.ibstaRQS1.Size = new System.Drawing.Size(30, 13);
            this.ibstaRQS1.TabIndex = 18;
            this.ibstaRQS1.Text = "x800";
            this.ibstaSRQI1.AutoSize = true;
            this.ibstaSRQI1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaSRQI1.Location = new System.Drawing.Point(53, 53);
            this.ibstaSRQI1.Name = "ibstaSRQI1";
            this.ibstaSRQI1.Size = new System.Drawing.Size(36, 13);
            this.ibstaSRQI1.TabIndex = 17;
            this.ibstaSRQI1.Text = "x1000";
            this.ibstaEND1.AutoSize = true;
            this.ibstaEND1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaEND1.Location = new System.Drawing.Point(53, 40);
            this.ibstaEND1.Name = "ibstaEND1";
            this.ibstaEND1.Size = new System.Drawing.Size(36, 13);
            this.ibstaEND1.TabIndex = 16;
            this.ibstaEND1.Text = "x2000";
            this.ibstaTIMO1.AutoSize = true;
            this.ibstaTIMO1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaTIMO1.Location = new System.Drawing.Point(53, 27);
            this.ibstaTIMO1.Name = "ibstaTIMO1";
            this.ibstaTIMO1.Size = new System.Drawing.Size(36, 13);
            this.ibstaTIMO1.TabIndex = 15;
            this.ibstaTIMO1.Text = "x4000";
            this.ibstaERR1.AutoSize = true;
            this.ibstaERR1.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaERR1.Location = new System.Drawing.Point(53, 14);
            this.ibstaERR1.Name = "ibstaERR1";
            this.ibstaERR1.Size = new System.Drawing.Size(36, 13);
            this.ibstaERR1.TabIndex = 14;
            this.ibstaERR1.Text = "x8000";
            this.ibstaDCAS.AutoSize = true;
            this.ibstaDCAS.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaDCAS.Location = new System.Drawing.Point(6, 183);
            this.ibstaDCAS.Name = "ibstaDCAS";
            this.ibstaDCAS.Size = new System.Drawing.Size(36, 13);
            this.ibstaDCAS.TabIndex = 13;
            this.ibstaDCAS.Text = "DCAS";
            this.ibstaDTAS.AutoSize = true;
            this.ibstaDTAS.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaDTAS.Location = new System.Drawing.Point(6, 170);
            this.ibstaDTAS.Name = "ibstaDTAS";
            this.ibstaDTAS.Size = new System.Drawing.Size(36, 13);
            this.ibstaDTAS.TabIndex = 12;
            this.ibstaDTAS.Text = "DTAS";
            this.ibstaLACS.AutoSize = true;
            this.ibstaLACS.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaLACS.Location = new System.Drawing.Point(6, 157);
            this.ibstaLACS.Name = "ibstaLACS";
            this.ibstaLACS.Size = new System.Drawing.Size(34, 13);
            this.ibstaLACS.TabIndex = 11;
            this.ibstaLACS.Text = "LACS";
            this.ibstaTACS.AutoSize = true;
            this.ibstaTACS.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaTACS.Location = new System.Drawing.Point(6, 144);
            this.ibstaTACS.Name = "ibstaTACS";
            this.ibstaTACS.Size = new System.Drawing.Size(35, 13);
            this.ibstaTACS.TabIndex = 10;
            this.ibstaTACS.Text = "TACS";
            this.ibstaATN.AutoSize = true;
            this.ibstaATN.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaATN.Location = new System.Drawing.Point(6, 131);
            this.ibstaATN.Name = "ibstaATN";
            this.ibstaATN.Size = new System.Drawing.Size(29, 13);
            this.ibstaATN.TabIndex = 9;
            this.ibstaATN.Text = "ATN";
            this.ibstaCIC.AutoSize = true;
            this.ibstaCIC.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaCIC.Location = new System.Drawing.Point(6, 118);
            this.ibstaCIC.Name = "ibstaCIC";
            this.ibstaCIC.Size = new System.Drawing.Size(24, 13);
            this.ibstaCIC.TabIndex = 8;
            this.ibstaCIC.Text = "CIC";
            this.ibstaRREM.AutoSize = true;
            this.ibstaRREM.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaRREM.Location = new System.Drawing.Point(6, 105);
            this.ibstaRREM.Name = "ibstaRREM";
            this.ibstaRREM.Size = new System.Drawing.Size(39, 13);
            this.ibstaRREM.TabIndex = 7;
            this.ibstaRREM.Text = "RREM";
            this.ibstaLOK.AutoSize = true;
            this.ibstaLOK.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaLOK.Location = new System.Drawing.Point(6, 92);
            this.ibstaLOK.Name = "ibstaLOK";
            this.ibstaLOK.Size = new System.Drawing.Size(28, 13);
            this.ibstaLOK.TabIndex = 6;
            this.ibstaLOK.Text = "LOK";
            this.ibstaCMPL.AutoSize = true;
            this.ibstaCMPL.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaCMPL.Location = new System.Drawing.Point(6, 79);
            this.ibstaCMPL.Name = "ibstaCMPL";
            this.ibstaCMPL.Size = new System.Drawing.Size(36, 13);
            this.ibstaCMPL.TabIndex = 5;
            this.ibstaCMPL.Text = "CMPL";
            this.ibstaRQS.AutoSize = true;
            this.ibstaRQS.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaRQS.Location = new System.Drawing.Point(6, 66);
            this.ibstaRQS.Name = "ibstaRQS";
            this.ibstaRQS.Size = new System.Drawing.Size(30, 13);
            this.ibstaRQS.TabIndex = 4;
            this.ibstaRQS.Text = "RQS";
            this.ibstaSRQI.AutoSize = true;
            this.ibstaSRQI.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaSRQI.Location = new System.Drawing.Point(6, 53);
            this.ibstaSRQI.Name = "ibstaSRQI";
            this.ibstaSRQI.Size = new System.Drawing.Size(33, 13);
            this.ibstaSRQI.TabIndex = 3;
            this.ibstaSRQI.Text = "SRQI";
            this.ibstaEND.AutoSize = true;
            this.ibstaEND.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaEND.Location = new System.Drawing.Point(6, 40);
            this.ibstaEND.Name = "ibstaEND";
            this.ibstaEND.Size = new System.Drawing.Size(30, 13);
            this.ibstaEND.TabIndex = 2;
            this.ibstaEND.Text = "END";
            this.ibstaTIMO.AutoSize = true;
            this.ibstaTIMO.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaTIMO.Location = new System.Drawing.Point(6, 27);
            this.ibstaTIMO.Name = "ibstaTIMO";
            this.ibstaTIMO.Size = new System.Drawing.Size(34, 13);
            this.ibstaTIMO.TabIndex = 1;
            this.ibstaTIMO.Text = "TIMO";
            this.ibstaERR.AutoSize = true;
            this.ibstaERR.ForeColor = System.Drawing.SystemColors.ControlDark;
            this.ibstaERR.Location = new System.Drawing.Point(6, 14);
            this.ibstaERR.Name = "ibstaERR";
            this.ibstaERR.Size = new System.Drawing.Size(30, 13);
            this.ibstaERR.TabIndex = 0;
            this.ibstaERR.Text = "ERR";
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(203, 50);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(28, 13);
            this.label2.TabIndex = 28;
            this.label2.Text = "Iberr";
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(203, 24);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(30, 13);
            this.label1.TabIndex = 27;
            this.label1.Text = "Ibsta";
            this.txtIberr.Location = new System.Drawing.Point(239, 47);
            this.txtIberr.Name = "txtIberr";
            this.txtIberr.Size = new System.Drawing.Size(82, 20);
            this.txtIberr.TabIndex = 26;
            this.txtIbsta.Location = new System.Drawing.Point(239, 21);
            this.txtIbsta.Name = "txtIbsta";
            this.txtIbsta.Size = new System.Drawing.Size(82, 20);
            this.txtIbsta.TabIndex = 25;
            this.ImageICS.Cursor = System.Windows.Forms.Cursors.Default;
            this.ImageICS.Image = (System.Drawing.Image)resources.GetObject("ImageICS.Image");
            this.ImageICS.Location = new System.Drawing.Point(12, 321);
            this.ImageICS.Name = "ImageICS";
            this.ImageICS.Size = new System.Drawing.Size(156, 51);
            this.ImageICS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.ImageICS.TabIndex = 57;
            this.ImageICS.TabStop = false;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(573, 383);
            this.Controls.Add(this.ImageICS);
            this.Controls.Add(this.groupBox8);
            this.Controls.Add(this.groupBox7);
            this.Controls.Add(this.groupBox6);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.txtIberr);
            this.Controls.Add(this.txtIbsta);
            this.Name = "Form1";
            this.Text = "VC64_GPIB Demo";
            this.groupBox8.ResumeLayout(false);
            this.groupBox8.PerformLayout();
            this.groupBox7.ResumeLayout(false);
            this.groupBox7.PerformLayout();
            this.groupBox6.ResumeLayout(false);
            this.groupBox6.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox3.ResumeLayout(false);
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ImageICS)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// Pulses interface clear on board 0. It needs no device address, so Module1.addr is not
        /// used.
        /// </summary>
        private void btnSendIFC_Click_1(object sender, EventArgs e)
        {
            // Grays all labels first, so the labels ErrorCheck darkens belong to this call only.
            reset();
            Module1.SendIFC(0);
            ErrorCheck();
        }



        /// <summary>
        /// Shows the status word and error code, then turns black each label whose condition holds.
        /// It only ever darkens labels and never grays them, so a caller must run reset before the
        /// bus call, or labels lit by an earlier call stay black and mix with the new ones.
        /// </summary>
        unsafe public void ErrorCheck()
        {
            // Both boxes show plain decimal, while the labels carry the hex masks. For example, a
            // status of 0x2100 appears as 8448 in the box and lights END and CMPL.
            txtIbsta.Text = Convert.ToString(*Module1.ibsta);
            txtIberr.Text = Convert.ToString(*Module1.iberr);
            // For example, 49408 (0xC100) lights ERR, TIMO and CMPL together with their hex labels.
            // The error code is decoded only while the ERR bit (0x8000) is set, so a leftover
            // iberr value stays gray after a successful call. Codes with no matching label (8, 9,
            // 13, 17 to 19, above 20) light nothing.
            if ((*Module1.ibsta & 32768) != 0)
            {
                ibstaERR.ForeColor = System.Drawing.Color.Black;
                if (*Module1.iberr == 0)
                {
                    iberrEDVR.ForeColor = System.Drawing.Color.Black;
                    iberrEDVR1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 1)
                {
                    iberrECIC.ForeColor = System.Drawing.Color.Black;
                    iberrECIC1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 2)
                {
                    iberrENOL.ForeColor = System.Drawing.Color.Black;
                    iberrENOL1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 3)
                {
                    iberrEADR.ForeColor = System.Drawing.Color.Black;
                    iberrEADR1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 4)
                {
                    iberrEARG.ForeColor = System.Drawing.Color.Black;
                    iberrEARG1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 5)
                {
                    iberrESAC.ForeColor = System.Drawing.Color.Black;
                    iberrESAC1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 6)
                {
                    iberrEABO.ForeColor = System.Drawing.Color.Black;
                    iberrEABO1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 7)
                {
                    iberrENEB.ForeColor = System.Drawing.Color.Black;
                    iberrENEB1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 10)
                {
                    iberrEOIP.ForeColor = System.Drawing.Color.Black;
                    iberrEOIP1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 11)
                {
                    iberrECAP.ForeColor = System.Drawing.Color.Black;
                    iberrECAP1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 12)
                {
                    iberrEFSO.ForeColor = System.Drawing.Color.Black;
                    iberrEFSO1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 14)
                {
                    iberrEBUS.ForeColor = System.Drawing.Color.Black;
                    iberrEBUS1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 15)
                {
                    iberrESTB.ForeColor = System.Drawing.Color.Black;
                    iberrESTB1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 16)
                {
                    iberrESRQ.ForeColor = System.Drawing.Color.Black;
                    iberrESRQ1.ForeColor = System.Drawing.Color.Black;
                }
                if (*Module1.iberr == 20)
                {
                    iberrETAB.ForeColor = System.Drawing.Color.Black;
                    iberrETAB1.ForeColor = System.Drawing.Color.Black;
                }

            }
            // The ERR name label is darkened inside the block above, and its hex label is darkened
            // here. Both rest on the same 0x8000 test, so they always change together.
            if ((*Module1.ibsta & 32768) != 0)
            {
                ibstaERR1.ForeColor = System.Drawing.Color.Black;
            }
            // Each status bit is tested twice, once for the name label and once for its hex label.
            // Masks 0x200 and 0x400 have no labels, so those bits show only in the decimal number
            // in txtIbsta.
            if ((*Module1.ibsta & 16384) != 0)
            {
                ibstaTIMO.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 16384) != 0)
            {
                ibstaTIMO1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 8192) != 0)
            {
                ibstaEND.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 8192) != 0)
            {
                ibstaEND1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 4096) != 0)
            {
                ibstaSRQI.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 4096) != 0)
            {
                ibstaSRQI1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 2048) != 0)
            {
                ibstaRQS.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 2048) != 0)
            {
                ibstaRQS1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 256) != 0)
            {
                ibstaCMPL.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 256) != 0)
            {
                ibstaCMPL1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 128) != 0)
            {
                ibstaLOK.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 128) != 0)
            {
                ibstaLOK1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 64) != 0)
            {
                ibstaRREM.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 64) != 0)
            {
                ibstaRREM1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 32) != 0)
            {
                ibstaCIC.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 32) != 0)
            {
                ibstaCIC1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 16) != 0)
            {
                ibstaATN.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 16) != 0)
            {
                ibstaATN1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 8) != 0)
            {
                ibstaTACS.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 8) != 0)
            {
                ibstaTACS1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 4) != 0)
            {
                ibstaLACS.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 4) != 0)
            {
                ibstaLACS1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 2) != 0)
            {
                ibstaDTAS.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 2) != 0)
            {
                ibstaDTAS1.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 1) != 0)
            {
                ibstaDCAS.ForeColor = System.Drawing.Color.Black;
            }
            if ((*Module1.ibsta & 1) != 0)
            {
                ibstaDCAS1.ForeColor = System.Drawing.Color.Black;
            }
        }

        /// <summary>
        /// Returns every status and error label to gray so the next ErrorCheck starts from a blank
        /// display. Every handler that calls ErrorCheck calls this first, before its Module1 call.
        /// txtIbsta, txtIberr and txtResults are not cleared here, so they keep their old text
        /// until the handler overwrites them.
        /// </summary>
        public void reset()
        {
            ibstaERR.ForeColor = global::System.Drawing.Color.Gray;
            ibstaERR1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEDVR.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEDVR1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrECIC.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrECIC1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrENOL.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrENOL1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEADR.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEADR1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEARG.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEARG1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrESAC.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrESAC1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEABO.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEABO1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrENEB.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrENEB1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEOIP.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEOIP1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrECAP.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrECAP1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEFSO.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEFSO1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEBUS.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrEBUS1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrESTB.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrESTB1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrESRQ.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrESRQ1.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrETAB.ForeColor = global::System.Drawing.Color.Gray;
            this.iberrETAB1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaTIMO.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaTIMO1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaEND.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaEND1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaSRQI.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaSRQI1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaRQS.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaRQS1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaCMPL.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaCMPL1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaLOK.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaLOK1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaRREM.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaRREM1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaCIC.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaCIC1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaATN.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaATN1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaTACS.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaTACS1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaLACS.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaLACS1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaDTAS.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaDTAS1.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaDCAS.ForeColor = global::System.Drawing.Color.Gray;
            this.ibstaDCAS1.ForeColor = global::System.Drawing.Color.Gray;

        }



        /// <summary>
        /// Device Clear goes to board 0 at the address in Module1.addr. The result text is chosen
        /// from the ERR bit alone, before ErrorCheck shows the detail.
        /// </summary>
        unsafe private void btnDevClr_Click(object sender, EventArgs e)
        {
            reset();
            // The cast keeps only the low 16 bits of addr. An entry of 70000 would address 4464.
            Module1.DevClear(0, (short)Module1.addr);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error with Device Clear";
            }
            else
            {
                this.txtResults.Text = "Device Clear sent to device";
            }
            // Runs after txtResults is set, so the message and the lit labels describe the same
            // call.
            ErrorCheck();
        }

        /// <summary>
        /// Same pattern as Device Clear. Reset, send to Module1.addr on board 0, report from the ERR
        /// bit, then show all bits.
        /// </summary>
        unsafe private void btnTrigger_Click(object sender, EventArgs e)
        {
            reset();
            Module1.Trigger(0, (short)Module1.addr);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error Sending Trigger to device";
            }
            else
            {
                this.txtResults.Text = "Trigger sent to device";
            }
            // If ERR was set above, ErrorCheck lights the one iberr label matching the code, when
            // such a label exists.
            ErrorCheck();
        }

        /// <summary>
        /// Looks for listeners at addresses 0 to 30. The board answers at its own address 0 as entry
        /// 0, so the devices are entries 1 to ibcnt - 1, and the first becomes the address.
        /// </summary>
        unsafe private void btnFindLstn_Click(object sender, EventArgs e)
        {
            // Both arrays hold 32 entries: addresses 0 to 30 fill slots 0 to 30 of padlist, and
            // the last slot holds the terminator.
            short[] padlist = new short[32];
            short[] resultlist = new short[32];
            for (short i = 0; i <= 30; i++)
            {
                padlist[i] = i;
            }
            padlist[31] = -1; // NOADDR ends the list
            reset();
            Module1.FindLstn(0, padlist, resultlist, 31);
            // ibcnt counts the entries written to resultlist, so more than 1 means at least one
            // device besides the board. For example, an ibcnt of 3 with resultlist starting 0, 5,
            // 12 sets addr to 5 and shows "Address's found 5 12".
            if (*Module1.ibcnt > 1)
            {
                // Only the first device found becomes the working address. The others are listed
                // in txtResults but must be typed into the address box and set by hand.
                Module1.addr = resultlist[1];
                this.txtAddr.Text = Convert.ToString(Module1.addr);
                this.txtResults.Text = "Address's found";
                for (int i = 1; i < *Module1.ibcnt; i++)
                {
                    this.txtResults.Text += " " + resultlist[i];
                }
            }
            else
            {
                this.txtResults.Text = "No Address's found";
            }
            ErrorCheck();
        }

        /// <summary>
        /// Sends the fixed string "*RST" with an explicit count of 4 and the NLend mode. If the
        /// text is changed, the count must be changed to match, or the string will be cut short or
        /// overrun.
        /// </summary>
        unsafe private void btnSendRST_Click(object sender, EventArgs e)
        {
            reset();
            Module1.Send(0, (short)Module1.addr, "*RST", 4, Module1.NLend);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error Sending *RST";
            }
            else
            {
                this.txtResults.Text = "*RST sent to device";
            }
            ErrorCheck();
        }

        /// <summary>
        /// Same pattern as *RST, with "*CLS". The count of 4 is again tied to the string's length.
        /// </summary>
        unsafe private void btnSendCLS_Click(object sender, EventArgs e)
        {
            reset();
            Module1.Send(0, (short)Module1.addr, "*CLS", 4, Module1.NLend);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error Sending *CLS";
            }
            else
            {
                this.txtResults.Text = "*CLS sent to device";
            }
            ErrorCheck();
        }

        /// <summary>
        /// The out parameter guarantees that stb is assigned when the call returns. It is shown in
        /// decimal and only when ERR is clear, so a failed poll never displays the byte.
        /// </summary>
        unsafe private void btnSPoll_Click(object sender, EventArgs e)
        {
            short stb;
            reset();
            Module1.ReadStatusByte(0, (short)Module1.addr, out stb);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error Serial Poll";
            }
            else
            {
                this.txtResults.Text = "Serial poll response for device = " + stb;
            }
            ErrorCheck();
        }

        /// <summary>
        /// Sends the command, ended by a line feed. With Auto Query checked, a command holding "?"
        /// is read back at once.
        /// </summary>
        unsafe private void btnSend_Click(object sender, EventArgs e)
        {
            string cmd = this.txtSend.Text;
            reset();
            // cmd.Length is the number of characters in the box, so an empty box passes a count of
            // zero.
            Module1.Send(0, (short)Module1.addr, cmd, cmd.Length, Module1.NLend);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error Sending Command";
            }
            else if (this.ckAuto.Checked && cmd.IndexOf('?') >= 0)
            {
                // btnRead_Click runs its own reset and ErrorCheck, so the labels end up showing
                // the read rather than the send. The ErrorCheck below then repeats the same
                // display, because nothing in this method runs between the two.
                btnRead_Click(this.btnRead, e);
            }
            else
            {
                this.txtResults.Text = "Send String => " + cmd;
            }
            ErrorCheck();
        }

        unsafe private void btnRead_Click(object sender, EventArgs e)
        {
            // One read fills at most this 256-byte buffer, and its length is passed as the byte
            // limit.
            byte[] rd = new byte[256];
            reset();
            Module1.Receive(0, (short)Module1.addr, rd, rd.Length, Module1.STOPend);
            if ((*Module1.ibsta & 32768) != 0)
            {
                this.txtResults.Text = "Error Reading";
            }
            else
            {
                // Decodes only the first ibcnt bytes, so unused zero bytes in the buffer are not
                // shown. For example, a 6-byte reply yields 6 characters. ASCII decoding turns any
                // byte above 127 into '?'.
                this.txtResults.Text = System.Text.Encoding.ASCII.GetString(rd, 0, *Module1.ibcnt);
            }
            ErrorCheck();
        }

        /// <summary>
        /// Stores the typed address for the later bus commands. An empty box, non-numeric text or
        /// a value beyond Int32 leaves the previous address.
        /// </summary>
        private void btnSet_Click(object sender, EventArgs e)
        {
            int address;
            if (this.txtAddr.Text != "" && int.TryParse(this.txtAddr.Text, out address))
            {
                // No range check is made here. Every bus handler narrows addr to short when it
                // uses it.
                Module1.addr=address; //int type
            }

        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // Hands exit to Module1.exit with the argument 1 instead of closing the form through
            // Close.
            Module1.exit(1);

        }

        /// <summary>
        /// Wired to the Device Response group's Enter event in InitializeComponent. Deleting this
        /// method means removing that wiring too, or the form will not compile.
        /// </summary>
        private void groupBox8_Enter(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// When disposing is true, the return inside try still runs the finally block, so
        /// base.Dispose(true) follows DisposeComponents even if it throws. The call at the end is
        /// reached only when disposing is false, which happens from the finalizer path.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                try
                {
                    this.DisposeComponents();
                    return;
                }
                finally
                {
                    base.Dispose(true);
                }
            }
            base.Dispose(false);
        }
    }
}
