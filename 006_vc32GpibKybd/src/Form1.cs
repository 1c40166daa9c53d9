/*
 * A Windows Forms front end that drives a GPIB bus through Module1 calls. The user sets or finds a
 * device address, then sends bus commands (IFC, device clear, trigger, serial poll), *RST and
 * *CLS, or free text, and reads replies. Every handler that touches the bus follows the same
 * order: reset grays all status labels, one Module1 call runs, the 0x8000 bit of Module1.ibsta
 * picks the message shown in txtResults, and ErrorCheck blackens the labels that match the set
 * ibsta bits and the iberr code. The state they share is Module1.addr, written by Set and FindLstn
 * and read by every device handler, plus ibsta, iberr and ibcnt, which are read right after each
 * call.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace vc32_GpibKybd
{
	/// <summary>
	/// Summary description for Form1.
	/// </summary>
	public partial class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The group boxes only lay out controls; no handler reads them.
		/// </summary>
		private System.Windows.Forms.GroupBox groupBox8;
		private System.Windows.Forms.CheckBox ckAuto;
		private System.Windows.Forms.Button btnRead;
		/// <summary>
		/// Multiline box that each bus handler overwrites with its outcome; btnFindLstn_Click and
		/// btnSend_Click can also append to or echo into it.
		/// </summary>
		private System.Windows.Forms.TextBox txtResults;
		private System.Windows.Forms.GroupBox groupBox7;
		private System.Windows.Forms.TextBox txtSend;
		private System.Windows.Forms.Button btnSend;
		private System.Windows.Forms.GroupBox groupBox6;
		private System.Windows.Forms.Button btnSet;
		/// <summary>
		/// Holds the address text that btnSet_Click parses; btnFindLstn_Click writes the found
		/// address back here.
		/// </summary>
		private System.Windows.Forms.TextBox txtAddr;
		private System.Windows.Forms.GroupBox groupBox5;
		private System.Windows.Forms.CheckBox ckLF;
		private System.Windows.Forms.CheckBox ckCR;
		private System.Windows.Forms.Button btnExit;
		private System.Windows.Forms.GroupBox groupBox4;
		private System.Windows.Forms.Button btnSendRST;
		private System.Windows.Forms.Button btnSendCLS;
		private System.Windows.Forms.Button btnFindLstn;
		private System.Windows.Forms.GroupBox groupBox3;
		private System.Windows.Forms.Button btnSendIFC;
		private System.Windows.Forms.Button btnDevClr;
		private System.Windows.Forms.Button btnSPoll;
		private System.Windows.Forms.Button btnTrigger;
		private System.Windows.Forms.GroupBox groupBox2;
		/// <summary>
		/// Each iberr code has a pair of labels, a name label and a number label (for example
		/// iberrEADR and iberrEADR1 showing 3); ErrorCheck blackens both when iberr equals that
		/// number, and reset grays both.
		/// </summary>
		private System.Windows.Forms.Label iberrETAB1;
		private System.Windows.Forms.Label iberrESRQ1;
		private System.Windows.Forms.Label iberrESTB1;
		private System.Windows.Forms.Label iberrEBUS1;
		private System.Windows.Forms.Label iberrEFSO1;
		private System.Windows.Forms.Label iberrECAP1;
		private System.Windows.Forms.Label iberrEOIP1;
		private System.Windows.Forms.Label iberrENEB1;
		private System.Windows.Forms.Label iberrEABO1;
		private System.Windows.Forms.Label iberrESAC1;
		private System.Windows.Forms.Label iberrEARG1;
		private System.Windows.Forms.Label iberrEADR1;
		private System.Windows.Forms.Label iberrENOL1;
		private System.Windows.Forms.Label iberrECIC1;
		private System.Windows.Forms.Label iberrEDVR1;
		private System.Windows.Forms.Label iberrETAB;
		private System.Windows.Forms.Label iberrESRQ;
		private System.Windows.Forms.Label iberrESTB;
		private System.Windows.Forms.Label iberrEBUS;
		private System.Windows.Forms.Label iberrEFSO;
		private System.Windows.Forms.Label iberrECAP;
		private System.Windows.Forms.Label iberrEOIP;
		private System.Windows.Forms.Label iberrENEB;
		private System.Windows.Forms.Label iberrEABO;
		private System.Windows.Forms.Label iberrESAC;
		private System.Windows.Forms.Label iberrEARG;
		private System.Windows.Forms.Label iberrEADR;
		private System.Windows.Forms.Label iberrENOL;
		private System.Windows.Forms.Label iberrECIC;
		private System.Windows.Forms.Label iberrEDVR;
		private System.Windows.Forms.GroupBox groupBox1;
		/// <summary>
		/// Each ibsta bit has a pair of labels, a name label and a hex mask label (for example
		/// ibstaCMPL and ibstaCMPL1 showing x100); ErrorCheck blackens both when that bit of ibsta
		/// is set.
		/// </summary>
		private System.Windows.Forms.Label ibstaDCAS1;
		private System.Windows.Forms.Label ibstaDTAS1;
		private System.Windows.Forms.Label ibstaLACS1;
		private System.Windows.Forms.Label ibstaTACS1;
		private System.Windows.Forms.Label ibstaATN1;
		private System.Windows.Forms.Label ibstaCIC1;
		private System.Windows.Forms.Label ibstaRREM1;
		private System.Windows.Forms.Label ibstaLOK1;
		private System.Windows.Forms.Label ibstaCMPL1;
		private System.Windows.Forms.Label ibstaRQS1;
		private System.Windows.Forms.Label ibstaSRQI1;
		private System.Windows.Forms.Label ibstaEND1;
		private System.Windows.Forms.Label ibstaTIMO1;
		private System.Windows.Forms.Label ibstaERR1;
		private System.Windows.Forms.Label ibstaDCAS;
		private System.Windows.Forms.Label ibstaDTAS;
		private System.Windows.Forms.Label ibstaLACS;
		private System.Windows.Forms.Label ibstaTACS;
		private System.Windows.Forms.Label ibstaATN;
		private System.Windows.Forms.Label ibstaCIC;
		private System.Windows.Forms.Label ibstaRREM;
		private System.Windows.Forms.Label ibstaLOK;
		private System.Windows.Forms.Label ibstaCMPL;
		private System.Windows.Forms.Label ibstaRQS;
		private System.Windows.Forms.Label ibstaSRQI;
		private System.Windows.Forms.Label ibstaEND;
		private System.Windows.Forms.Label ibstaTIMO;
		private System.Windows.Forms.Label ibstaERR;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label label1;
		/// <summary>
		/// These two boxes show the raw ibsta and iberr values in decimal, written by ErrorCheck
		/// after every bus call.
		/// </summary>
		private System.Windows.Forms.TextBox txtIberr;
		private System.Windows.Forms.TextBox txtIbsta;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		/// <summary>
		/// InitializeComponent must run first, because every handler and ErrorCheck reads or writes
		/// the controls it creates.
		/// </summary>
		public Form1()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// components is disposed only on an explicit Dispose call (disposing true), not from a
			// finalizer, and only when it was created.
			if(disposing && components != null)
				components.Dispose();
			base.Dispose(disposing);
		}

		#region Windows Form Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent() {
			  groupBox8 = new System.Windows.Forms.GroupBox();
			  ckAuto = new System.Windows.Forms.CheckBox();
			  btnRead = new System.Windows.Forms.Button();
			  txtResults = new System.Windows.Forms.TextBox();
			  groupBox7 = new System.Windows.Forms.GroupBox();
			  txtSend = new System.Windows.Forms.TextBox();
			  btnSend = new System.Windows.Forms.Button();
			  groupBox6 = new System.Windows.Forms.GroupBox();
			  btnSet = new System.Windows.Forms.Button();
			  txtAddr = new System.Windows.Forms.TextBox();
			  groupBox5 = new System.Windows.Forms.GroupBox();
			  ckLF = new System.Windows.Forms.CheckBox();
			  ckCR = new System.Windows.Forms.CheckBox();
			  btnExit = new System.Windows.Forms.Button();
			  groupBox4 = new System.Windows.Forms.GroupBox();
			  btnSendRST = new System.Windows.Forms.Button();
			  btnSendCLS = new System.Windows.Forms.Button();
			  btnFindLstn = new System.Windows.Forms.Button();
			  groupBox3 = new System.Windows.Forms.GroupBox();
			  btnSendIFC = new System.Windows.Forms.Button();
			  btnDevClr = new System.Windows.Forms.Button();
			  btnSPoll = new System.Windows.Forms.Button();
			  btnTrigger = new System.Windows.Forms.Button();
			  groupBox2 = new System.Windows.Forms.GroupBox();
			  iberrETAB1 = new System.Windows.Forms.Label();
			  iberrESRQ1 = new System.Windows.Forms.Label();
			  iberrESTB1 = new System.Windows.Forms.Label();
			  iberrEBUS1 = new System.Windows.Forms.Label();
			  iberrEFSO1 = new System.Windows.Forms.Label();
			  iberrECAP1 = new System.Windows.Forms.Label();
			  iberrEOIP1 = new System.Windows.Forms.Label();
			  iberrENEB1 = new System.Windows.Forms.Label();
			  iberrEABO1 = new System.Windows.Forms.Label();
			  iberrESAC1 = new System.Windows.Forms.Label();
			  iberrEARG1 = new System.Windows.Forms.Label();
			  iberrEADR1 = new System.Windows.Forms.Label();
			  iberrENOL1 = new System.Windows.Forms.Label();
			  iberrECIC1 = new System.Windows.Forms.Label();
			  iberrEDVR1 = new System.Windows.Forms.Label();
			  iberrETAB = new System.Windows.Forms.Label();
			  iberrESRQ = new System.Windows.Forms.Label();
			  iberrESTB = new System.Windows.Forms.Label();
			  iberrEBUS = new System.Windows.Forms.Label();
			  iberrEFSO = new System.Windows.Forms.Label();
			  iberrECAP = new System.Windows.Forms.Label();
			  iberrEOIP = new System.Windows.Forms.Label();
			  iberrENEB = new System.Windows.Forms.Label();
			  iberrEABO = new System.Windows.Forms.Label();
			  iberrESAC = new System.Windows.Forms.Label();
			  iberrEARG = new System.Windows.Forms.Label();
			  iberrEADR = new System.Windows.Forms.Label();
			  iberrENOL = new System.Windows.Forms.Label();
			  iberrECIC = new System.Windows.Forms.Label();
			  iberrEDVR = new System.Windows.Forms.Label();
			  groupBox1 = new System.Windows.Forms.GroupBox();
			  ibstaDCAS1 = new System.Windows.Forms.Label();
			  ibstaDTAS1 = new System.Windows.Forms.Label();
			  ibstaLACS1 = new System.Windows.Forms.Label();
			  ibstaTACS1 = new System.Windows.Forms.Label();
			  ibstaATN1 = new System.Windows.Forms.Label();
			  ibstaCIC1 = new System.Windows.Forms.Label();
			  ibstaRREM1 = new System.Windows.Forms.Label();
			  ibstaLOK1 = new System.Windows.Forms.Label();
			  ibstaCMPL1 = new System.Windows.Forms.Label();
			  ibstaRQS1 = new System.Windows.Forms.Label();
			  ibstaSRQI1 = new System.Windows.Forms.Label();
			  ibstaEND1 = new System.Windows.Forms.Label();
			  ibstaTIMO1 = new System.Windows.Forms.Label();
			  ibstaERR1 = new System.Windows.Forms.Label();
			  ibstaDCAS = new System.Windows.Forms.Label();
			  ibstaDTAS = new System.Windows.Forms.Label();
			  ibstaLACS = new System.Windows.Forms.Label();
			  ibstaTACS = new System.Windows.Forms.Label();
			  ibstaATN = new System.Windows.Forms.Label();
			  ibstaCIC = new System.Windows.Forms.Label();
			  ibstaRREM = new System.Windows.Forms.Label();
			  ibstaLOK = new System.Windows.Forms.Label();
			  ibstaCMPL = new System.Windows.Forms.Label();
			  ibstaRQS = new System.Windows.Forms.Label();
			  ibstaSRQI = new System.Windows.Forms.Label();
			  ibstaEND = new System.Windows.Forms.Label();
			  ibstaTIMO = new System.Windows.Forms.Label();
			  ibstaERR = new System.Windows.Forms.Label();
			  label2 = new System.Windows.Forms.Label();
			  label1 = new System.Windows.Forms.Label();
			  txtIberr = new System.Windows.Forms.TextBox();
			  txtIbsta = new System.Windows.Forms.TextBox();
			  groupBox8.SuspendLayout();
			  groupBox7.SuspendLayout();
			  groupBox6.SuspendLayout();
			  groupBox5.SuspendLayout();
			  groupBox4.SuspendLayout();
			  groupBox3.SuspendLayout();
			  groupBox2.SuspendLayout();
			  groupBox1.SuspendLayout();
			  this.SuspendLayout();
			  // 
			  // groupBox8
			  // 
			  groupBox8.Controls.Add(ckAuto);
			  groupBox8.Controls.Add(btnRead);
			  groupBox8.Controls.Add(txtResults);
			  groupBox8.Location = new System.Drawing.Point(12, 182);
			  groupBox8.Name = "groupBox8";
			  groupBox8.Size = new System.Drawing.Size(334, 113);
			  groupBox8.TabIndex = 51;
			  groupBox8.TabStop = false;
			  groupBox8.Text = "Device Response";
			  // 
			  // ckAuto
			  // 
			  ckAuto.AutoSize = true;
			  ckAuto.Location = new System.Drawing.Point(19, 23);
			  ckAuto.Name = "ckAuto";
			  ckAuto.Size = new System.Drawing.Size(79, 17);
			  ckAuto.TabIndex = 11;
			  ckAuto.Text = "Auto Query";
			  ckAuto.UseVisualStyleBackColor = true;
			  // 
			  // btnRead
			  // 
			  btnRead.Location = new System.Drawing.Point(194, 19);
			  btnRead.Name = "btnRead";
			  btnRead.Size = new System.Drawing.Size(134, 23);
			  btnRead.TabIndex = 10;
			  btnRead.Text = "Read Device Response";
			  btnRead.UseVisualStyleBackColor = true;
			  btnRead.Click += new System.EventHandler(this.btnRead_Click);
			  // 
			  // txtResults
			  // 
			  txtResults.Location = new System.Drawing.Point(6, 57);
			  txtResults.Multiline = true;
			  txtResults.Name = "txtResults";
			  txtResults.Size = new System.Drawing.Size(322, 50);
			  txtResults.TabIndex = 9;
			  // 
			  // groupBox7
			  // 
			  groupBox7.Controls.Add(txtSend);
			  groupBox7.Controls.Add(btnSend);
			  groupBox7.Location = new System.Drawing.Point(12, 77);
			  groupBox7.Name = "groupBox7";
			  groupBox7.Size = new System.Drawing.Size(334, 52);
			  groupBox7.TabIndex = 50;
			  groupBox7.TabStop = false;
			  groupBox7.Text = "Device Commands";
			  // 
			  // txtSend
			  // 
			  txtSend.Location = new System.Drawing.Point(16, 19);
			  txtSend.Name = "txtSend";
			  txtSend.Size = new System.Drawing.Size(231, 20);
			  txtSend.TabIndex = 15;
			  // 
			  // btnSend
			  // 
			  btnSend.Location = new System.Drawing.Point(253, 17);
			  btnSend.Name = "btnSend";
			  btnSend.Size = new System.Drawing.Size(75, 23);
			  btnSend.TabIndex = 14;
			  btnSend.Text = "Send";
			  btnSend.UseVisualStyleBackColor = true;
			  btnSend.Click += new System.EventHandler(this.btnSend_Click);
			  // 
			  // groupBox6
			  // 
			  groupBox6.Controls.Add(btnSet);
			  groupBox6.Controls.Add(txtAddr);
			  groupBox6.Location = new System.Drawing.Point(12, 12);
			  groupBox6.Name = "groupBox6";
			  groupBox6.Size = new System.Drawing.Size(174, 59);
			  groupBox6.TabIndex = 49;
			  groupBox6.TabStop = false;
			  groupBox6.Text = "Device Address";
			  // 
			  // btnSet
			  // 
			  btnSet.Location = new System.Drawing.Point(83, 20);
			  btnSet.Name = "btnSet";
			  btnSet.Size = new System.Drawing.Size(56, 24);
			  btnSet.TabIndex = 20;
			  btnSet.Text = "Set";
			  btnSet.UseVisualStyleBackColor = true;
			  btnSet.Click += new System.EventHandler(this.btnSet_Click);
			  // 
			  // txtAddr
			  // 
			  txtAddr.Location = new System.Drawing.Point(16, 20);
			  txtAddr.Multiline = true;
			  txtAddr.Name = "txtAddr";
			  txtAddr.Size = new System.Drawing.Size(33, 24);
			  txtAddr.TabIndex = 7;
			  // 
			  // groupBox5
			  // 
			  groupBox5.Controls.Add(ckLF);
			  groupBox5.Controls.Add(ckCR);
			  groupBox5.Location = new System.Drawing.Point(12, 135);
			  groupBox5.Name = "groupBox5";
			  groupBox5.Size = new System.Drawing.Size(334, 42);
			  groupBox5.TabIndex = 48;
			  groupBox5.TabStop = false;
			  groupBox5.Text = "Command Terminators";
			  // 
			  // ckLF
			  // 
			  ckLF.AutoSize = true;
			  ckLF.Location = new System.Drawing.Point(199, 17);
			  ckLF.Name = "ckLF";
			  ckLF.Size = new System.Drawing.Size(38, 17);
			  ckLF.TabIndex = 1;
			  ckLF.Text = "LF";
			  ckLF.UseVisualStyleBackColor = true;
			  // 
			  // ckCR
			  // 
			  ckCR.AutoSize = true;
			  ckCR.Location = new System.Drawing.Point(41, 17);
			  ckCR.Name = "ckCR";
			  ckCR.Size = new System.Drawing.Size(41, 17);
			  ckCR.TabIndex = 0;
			  ckCR.Text = "CR";
			  ckCR.UseVisualStyleBackColor = true;
			  // 
			  // btnExit
			  // 
			  btnExit.Location = new System.Drawing.Point(246, 342);
			  btnExit.Name = "btnExit";
			  btnExit.Size = new System.Drawing.Size(100, 28);
			  btnExit.TabIndex = 47;
			  btnExit.Text = "Exit";
			  btnExit.UseVisualStyleBackColor = true;
			  btnExit.Click += new System.EventHandler(this.btnExit_Click);
			  // 
			  // groupBox4
			  // 
			  groupBox4.Controls.Add(btnSendRST);
			  groupBox4.Controls.Add(btnSendCLS);
			  groupBox4.Controls.Add(btnFindLstn);
			  groupBox4.Location = new System.Drawing.Point(461, 12);
			  groupBox4.Name = "groupBox4";
			  groupBox4.Size = new System.Drawing.Size(100, 143);
			  groupBox4.TabIndex = 46;
			  groupBox4.TabStop = false;
			  groupBox4.Text = "488.2 Cmds";
			  // 
			  // btnSendRST
			  // 
			  btnSendRST.Location = new System.Drawing.Point(14, 48);
			  btnSendRST.Name = "btnSendRST";
			  btnSendRST.Size = new System.Drawing.Size(75, 23);
			  btnSendRST.TabIndex = 16;
			  btnSendRST.Text = "Send *RST";
			  btnSendRST.UseVisualStyleBackColor = true;
			  btnSendRST.Click += new System.EventHandler(this.btnSendRST_Click);
			  // 
			  // btnSendCLS
			  // 
			  btnSendCLS.Location = new System.Drawing.Point(14, 77);
			  btnSendCLS.Name = "btnSendCLS";
			  btnSendCLS.Size = new System.Drawing.Size(75, 23);
			  btnSendCLS.TabIndex = 15;
			  btnSendCLS.Text = "Send *CLS";
			  btnSendCLS.UseVisualStyleBackColor = true;
			  btnSendCLS.Click += new System.EventHandler(this.btnSendCLS_Click);
			  // 
			  // btnFindLstn
			  // 
			  btnFindLstn.Location = new System.Drawing.Point(14, 19);
			  btnFindLstn.Name = "btnFindLstn";
			  btnFindLstn.Size = new System.Drawing.Size(75, 23);
			  btnFindLstn.TabIndex = 8;
			  btnFindLstn.Text = "FindLstn";
			  btnFindLstn.UseVisualStyleBackColor = true;
			  btnFindLstn.Click += new System.EventHandler(this.btnFindLstn_Click);
			  // 
			  // groupBox3
			  // 
			  groupBox3.Controls.Add(btnSendIFC);
			  groupBox3.Controls.Add(btnDevClr);
			  groupBox3.Controls.Add(btnSPoll);
			  groupBox3.Controls.Add(btnTrigger);
			  groupBox3.Location = new System.Drawing.Point(352, 12);
			  groupBox3.Name = "groupBox3";
			  groupBox3.Size = new System.Drawing.Size(100, 143);
			  groupBox3.TabIndex = 45;
			  groupBox3.TabStop = false;
			  groupBox3.Text = "488.1 Cmds";
			  // 
			  // btnSendIFC
			  // 
			  btnSendIFC.Location = new System.Drawing.Point(14, 19);
			  btnSendIFC.Name = "btnSendIFC";
			  btnSendIFC.Size = new System.Drawing.Size(75, 23);
			  btnSendIFC.TabIndex = 0;
			  btnSendIFC.Text = "SendIFC";
			  btnSendIFC.UseVisualStyleBackColor = true;
			  btnSendIFC.Click += new System.EventHandler(this.btnSendIFC_Click);
			  // 
			  // btnDevClr
			  // 
			  btnDevClr.Location = new System.Drawing.Point(14, 48);
			  btnDevClr.Name = "btnDevClr";
			  btnDevClr.Size = new System.Drawing.Size(75, 23);
			  btnDevClr.TabIndex = 11;
			  btnDevClr.Text = "Dev Clear";
			  btnDevClr.UseVisualStyleBackColor = true;
			  btnDevClr.Click += new System.EventHandler(this.btnDevClr_Click);
			  // 
			  // btnSPoll
			  // 
			  btnSPoll.Location = new System.Drawing.Point(14, 77);
			  btnSPoll.Name = "btnSPoll";
			  btnSPoll.Size = new System.Drawing.Size(75, 23);
			  btnSPoll.TabIndex = 12;
			  btnSPoll.Text = "Serial Poll";
			  btnSPoll.UseVisualStyleBackColor = true;
			  btnSPoll.Click += new System.EventHandler(this.btnSPoll_Click);
			  // 
			  // btnTrigger
			  // 
			  btnTrigger.Location = new System.Drawing.Point(14, 106);
			  btnTrigger.Name = "btnTrigger";
			  btnTrigger.Size = new System.Drawing.Size(75, 23);
			  btnTrigger.TabIndex = 13;
			  btnTrigger.Text = "Trigger";
			  btnTrigger.UseVisualStyleBackColor = true;
			  btnTrigger.Click += new System.EventHandler(this.btnTrigger_Click);
			  // 
			  // groupBox2
			  // 
			  groupBox2.Controls.Add(iberrETAB1);
			  groupBox2.Controls.Add(iberrESRQ1);
			  groupBox2.Controls.Add(iberrESTB1);
			  groupBox2.Controls.Add(iberrEBUS1);
			  groupBox2.Controls.Add(iberrEFSO1);
			  groupBox2.Controls.Add(iberrECAP1);
			  groupBox2.Controls.Add(iberrEOIP1);
			  groupBox2.Controls.Add(iberrENEB1);
			  groupBox2.Controls.Add(iberrEABO1);
			  groupBox2.Controls.Add(iberrESAC1);
			  groupBox2.Controls.Add(iberrEARG1);
			  groupBox2.Controls.Add(iberrEADR1);
			  groupBox2.Controls.Add(iberrENOL1);
			  groupBox2.Controls.Add(iberrECIC1);
			  groupBox2.Controls.Add(iberrEDVR1);
			  groupBox2.Controls.Add(iberrETAB);
			  groupBox2.Controls.Add(iberrESRQ);
			  groupBox2.Controls.Add(iberrESTB);
			  groupBox2.Controls.Add(iberrEBUS);
			  groupBox2.Controls.Add(iberrEFSO);
			  groupBox2.Controls.Add(iberrECAP);
			  groupBox2.Controls.Add(iberrEOIP);
			  groupBox2.Controls.Add(iberrENEB);
			  groupBox2.Controls.Add(iberrEABO);
			  groupBox2.Controls.Add(iberrESAC);
			  groupBox2.Controls.Add(iberrEARG);
			  groupBox2.Controls.Add(iberrEADR);
			  groupBox2.Controls.Add(iberrENOL);
			  groupBox2.Controls.Add(iberrECIC);
			  groupBox2.Controls.Add(iberrEDVR);
			  groupBox2.Location = new System.Drawing.Point(463, 163);
			  groupBox2.Name = "groupBox2";
			  groupBox2.Size = new System.Drawing.Size(98, 210);
			  groupBox2.TabIndex = 44;
			  groupBox2.TabStop = false;
			  groupBox2.Text = "Iberr Status";
			  // 
			  // iberrETAB1
			  // 
			  iberrETAB1.AutoSize = true;
			  iberrETAB1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrETAB1.Location = new System.Drawing.Point(67, 194);
			  iberrETAB1.Name = "iberrETAB1";
			  iberrETAB1.Size = new System.Drawing.Size(19, 13);
			  iberrETAB1.TabIndex = 29;
			  iberrETAB1.Text = "20";
			  // 
			  // iberrESRQ1
			  // 
			  iberrESRQ1.AutoSize = true;
			  iberrESRQ1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrESRQ1.Location = new System.Drawing.Point(67, 183);
			  iberrESRQ1.Name = "iberrESRQ1";
			  iberrESRQ1.Size = new System.Drawing.Size(19, 13);
			  iberrESRQ1.TabIndex = 28;
			  iberrESRQ1.Text = "16";
			  // 
			  // iberrESTB1
			  // 
			  iberrESTB1.AutoSize = true;
			  iberrESTB1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrESTB1.Location = new System.Drawing.Point(67, 170);
			  iberrESTB1.Name = "iberrESTB1";
			  iberrESTB1.Size = new System.Drawing.Size(19, 13);
			  iberrESTB1.TabIndex = 27;
			  iberrESTB1.Text = "15";
			  // 
			  // iberrEBUS1
			  // 
			  iberrEBUS1.AutoSize = true;
			  iberrEBUS1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEBUS1.Location = new System.Drawing.Point(67, 157);
			  iberrEBUS1.Name = "iberrEBUS1";
			  iberrEBUS1.Size = new System.Drawing.Size(19, 13);
			  iberrEBUS1.TabIndex = 26;
			  iberrEBUS1.Text = "14";
			  // 
			  // iberrEFSO1
			  // 
			  iberrEFSO1.AutoSize = true;
			  iberrEFSO1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEFSO1.Location = new System.Drawing.Point(67, 144);
			  iberrEFSO1.Name = "iberrEFSO1";
			  iberrEFSO1.Size = new System.Drawing.Size(19, 13);
			  iberrEFSO1.TabIndex = 25;
			  iberrEFSO1.Text = "12";
			  // 
			  // iberrECAP1
			  // 
			  iberrECAP1.AutoSize = true;
			  iberrECAP1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrECAP1.Location = new System.Drawing.Point(67, 131);
			  iberrECAP1.Name = "iberrECAP1";
			  iberrECAP1.Size = new System.Drawing.Size(19, 13);
			  iberrECAP1.TabIndex = 24;
			  iberrECAP1.Text = "11";
			  // 
			  // iberrEOIP1
			  // 
			  iberrEOIP1.AutoSize = true;
			  iberrEOIP1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEOIP1.Location = new System.Drawing.Point(67, 118);
			  iberrEOIP1.Name = "iberrEOIP1";
			  iberrEOIP1.Size = new System.Drawing.Size(19, 13);
			  iberrEOIP1.TabIndex = 23;
			  iberrEOIP1.Text = "10";
			  // 
			  // iberrENEB1
			  // 
			  iberrENEB1.AutoSize = true;
			  iberrENEB1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrENEB1.Location = new System.Drawing.Point(67, 105);
			  iberrENEB1.Name = "iberrENEB1";
			  iberrENEB1.Size = new System.Drawing.Size(13, 13);
			  iberrENEB1.TabIndex = 22;
			  iberrENEB1.Text = "7";
			  // 
			  // iberrEABO1
			  // 
			  iberrEABO1.AutoSize = true;
			  iberrEABO1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEABO1.Location = new System.Drawing.Point(67, 92);
			  iberrEABO1.Name = "iberrEABO1";
			  iberrEABO1.Size = new System.Drawing.Size(13, 13);
			  iberrEABO1.TabIndex = 21;
			  iberrEABO1.Text = "6";
			  // 
			  // iberrESAC1
			  // 
			  iberrESAC1.AutoSize = true;
			  iberrESAC1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrESAC1.Location = new System.Drawing.Point(67, 79);
			  iberrESAC1.Name = "iberrESAC1";
			  iberrESAC1.Size = new System.Drawing.Size(13, 13);
			  iberrESAC1.TabIndex = 20;
			  iberrESAC1.Text = "5";
			  // 
			  // iberrEARG1
			  // 
			  iberrEARG1.AutoSize = true;
			  iberrEARG1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEARG1.Location = new System.Drawing.Point(67, 66);
			  iberrEARG1.Name = "iberrEARG1";
			  iberrEARG1.Size = new System.Drawing.Size(13, 13);
			  iberrEARG1.TabIndex = 19;
			  iberrEARG1.Text = "4";
			  // 
			  // iberrEADR1
			  // 
			  iberrEADR1.AutoSize = true;
			  iberrEADR1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEADR1.Location = new System.Drawing.Point(67, 53);
			  iberrEADR1.Name = "iberrEADR1";
			  iberrEADR1.Size = new System.Drawing.Size(13, 13);
			  iberrEADR1.TabIndex = 18;
			  iberrEADR1.Text = "3";
			  // 
			  // iberrENOL1
			  // 
			  iberrENOL1.AutoSize = true;
			  iberrENOL1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrENOL1.Location = new System.Drawing.Point(67, 40);
			  iberrENOL1.Name = "iberrENOL1";
			  iberrENOL1.Size = new System.Drawing.Size(13, 13);
			  iberrENOL1.TabIndex = 17;
			  iberrENOL1.Text = "2";
			  // 
			  // iberrECIC1
			  // 
			  iberrECIC1.AutoSize = true;
			  iberrECIC1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrECIC1.Location = new System.Drawing.Point(67, 27);
			  iberrECIC1.Name = "iberrECIC1";
			  iberrECIC1.Size = new System.Drawing.Size(13, 13);
			  iberrECIC1.TabIndex = 16;
			  iberrECIC1.Text = "1";
			  // 
			  // iberrEDVR1
			  // 
			  iberrEDVR1.AutoSize = true;
			  iberrEDVR1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEDVR1.Location = new System.Drawing.Point(67, 14);
			  iberrEDVR1.Name = "iberrEDVR1";
			  iberrEDVR1.Size = new System.Drawing.Size(13, 13);
			  iberrEDVR1.TabIndex = 15;
			  iberrEDVR1.Text = "0";
			  // 
			  // iberrETAB
			  // 
			  iberrETAB.AutoSize = true;
			  iberrETAB.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrETAB.Location = new System.Drawing.Point(6, 194);
			  iberrETAB.Name = "iberrETAB";
			  iberrETAB.Size = new System.Drawing.Size(35, 13);
			  iberrETAB.TabIndex = 14;
			  iberrETAB.Text = "ETAB";
			  // 
			  // iberrESRQ
			  // 
			  iberrESRQ.AutoSize = true;
			  iberrESRQ.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrESRQ.Location = new System.Drawing.Point(6, 183);
			  iberrESRQ.Name = "iberrESRQ";
			  iberrESRQ.Size = new System.Drawing.Size(37, 13);
			  iberrESRQ.TabIndex = 13;
			  iberrESRQ.Text = "ESRQ";
			  // 
			  // iberrESTB
			  // 
			  iberrESTB.AutoSize = true;
			  iberrESTB.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrESTB.Location = new System.Drawing.Point(6, 170);
			  iberrESTB.Name = "iberrESTB";
			  iberrESTB.Size = new System.Drawing.Size(35, 13);
			  iberrESTB.TabIndex = 12;
			  iberrESTB.Text = "ESTB";
			  // 
			  // iberrEBUS
			  // 
			  iberrEBUS.AutoSize = true;
			  iberrEBUS.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEBUS.Location = new System.Drawing.Point(6, 157);
			  iberrEBUS.Name = "iberrEBUS";
			  iberrEBUS.Size = new System.Drawing.Size(36, 13);
			  iberrEBUS.TabIndex = 11;
			  iberrEBUS.Text = "EBUS";
			  // 
			  // iberrEFSO
			  // 
			  iberrEFSO.AutoSize = true;
			  iberrEFSO.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEFSO.Location = new System.Drawing.Point(6, 144);
			  iberrEFSO.Name = "iberrEFSO";
			  iberrEFSO.Size = new System.Drawing.Size(35, 13);
			  iberrEFSO.TabIndex = 10;
			  iberrEFSO.Text = "EFSO";
			  // 
			  // iberrECAP
			  // 
			  iberrECAP.AutoSize = true;
			  iberrECAP.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrECAP.Location = new System.Drawing.Point(6, 131);
			  iberrECAP.Name = "iberrECAP";
			  iberrECAP.Size = new System.Drawing.Size(35, 13);
			  iberrECAP.TabIndex = 9;
			  iberrECAP.Text = "ECAP";
			  // 
			  // iberrEOIP
			  // 
			  iberrEOIP.AutoSize = true;
			  iberrEOIP.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEOIP.Location = new System.Drawing.Point(6, 118);
			  iberrEOIP.Name = "iberrEOIP";
			  iberrEOIP.Size = new System.Drawing.Size(32, 13);
			  iberrEOIP.TabIndex = 8;
			  iberrEOIP.Text = "EOIP";
			  // 
			  // iberrENEB
			  // 
			  iberrENEB.AutoSize = true;
			  iberrENEB.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrENEB.Location = new System.Drawing.Point(6, 105);
			  iberrENEB.Name = "iberrENEB";
			  iberrENEB.Size = new System.Drawing.Size(36, 13);
			  iberrENEB.TabIndex = 7;
			  iberrENEB.Text = "ENEB";
			  // 
			  // iberrEABO
			  // 
			  iberrEABO.AutoSize = true;
			  iberrEABO.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEABO.Location = new System.Drawing.Point(6, 92);
			  iberrEABO.Name = "iberrEABO";
			  iberrEABO.Size = new System.Drawing.Size(36, 13);
			  iberrEABO.TabIndex = 6;
			  iberrEABO.Text = "EABO";
			  // 
			  // iberrESAC
			  // 
			  iberrESAC.AutoSize = true;
			  iberrESAC.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrESAC.Location = new System.Drawing.Point(6, 79);
			  iberrESAC.Name = "iberrESAC";
			  iberrESAC.Size = new System.Drawing.Size(35, 13);
			  iberrESAC.TabIndex = 5;
			  iberrESAC.Text = "ESAC";
			  // 
			  // iberrEARG
			  // 
			  iberrEARG.AutoSize = true;
			  iberrEARG.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEARG.Location = new System.Drawing.Point(6, 66);
			  iberrEARG.Name = "iberrEARG";
			  iberrEARG.Size = new System.Drawing.Size(37, 13);
			  iberrEARG.TabIndex = 4;
			  iberrEARG.Text = "EARG";
			  // 
			  // iberrEADR
			  // 
			  iberrEADR.AutoSize = true;
			  iberrEADR.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEADR.Location = new System.Drawing.Point(6, 53);
			  iberrEADR.Name = "iberrEADR";
			  iberrEADR.Size = new System.Drawing.Size(37, 13);
			  iberrEADR.TabIndex = 3;
			  iberrEADR.Text = "EADR";
			  // 
			  // iberrENOL
			  // 
			  iberrENOL.AutoSize = true;
			  iberrENOL.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrENOL.Location = new System.Drawing.Point(6, 40);
			  iberrENOL.Name = "iberrENOL";
			  iberrENOL.Size = new System.Drawing.Size(36, 13);
			  iberrENOL.TabIndex = 2;
			  iberrENOL.Text = "ENOL";
			  // 
			  // iberrECIC
			  // 
			  iberrECIC.AutoSize = true;
			  iberrECIC.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrECIC.Location = new System.Drawing.Point(6, 27);
			  iberrECIC.Name = "iberrECIC";
			  iberrECIC.Size = new System.Drawing.Size(31, 13);
			  iberrECIC.TabIndex = 1;
			  iberrECIC.Text = "ECIC";
			  // 
			  // iberrEDVR
			  // 
			  iberrEDVR.AutoSize = true;
			  iberrEDVR.ForeColor = System.Drawing.SystemColors.ControlDark;
			  iberrEDVR.Location = new System.Drawing.Point(6, 14);
			  iberrEDVR.Name = "iberrEDVR";
			  iberrEDVR.Size = new System.Drawing.Size(37, 13);
			  iberrEDVR.TabIndex = 0;
			  iberrEDVR.Text = "EDVR";
			  // 
			  // groupBox1
			  // 
			  groupBox1.Controls.Add(ibstaDCAS1);
			  groupBox1.Controls.Add(ibstaDTAS1);
			  groupBox1.Controls.Add(ibstaLACS1);
			  groupBox1.Controls.Add(ibstaTACS1);
			  groupBox1.Controls.Add(ibstaATN1);
			  groupBox1.Controls.Add(ibstaCIC1);
			  groupBox1.Controls.Add(ibstaRREM1);
			  groupBox1.Controls.Add(ibstaLOK1);
			  groupBox1.Controls.Add(ibstaCMPL1);
			  groupBox1.Controls.Add(ibstaRQS1);
			  groupBox1.Controls.Add(ibstaSRQI1);
			  groupBox1.Controls.Add(ibstaEND1);
			  groupBox1.Controls.Add(ibstaTIMO1);
			  groupBox1.Controls.Add(ibstaERR1);
			  groupBox1.Controls.Add(ibstaDCAS);
			  groupBox1.Controls.Add(ibstaDTAS);
			  groupBox1.Controls.Add(ibstaLACS);
			  groupBox1.Controls.Add(ibstaTACS);
			  groupBox1.Controls.Add(ibstaATN);
			  groupBox1.Controls.Add(ibstaCIC);
			  groupBox1.Controls.Add(ibstaRREM);
			  groupBox1.Controls.Add(ibstaLOK);
			  groupBox1.Controls.Add(ibstaCMPL);
			  groupBox1.Controls.Add(ibstaRQS);
			  groupBox1.Controls.Add(ibstaSRQI);
			  groupBox1.Controls.Add(ibstaEND);
			  groupBox1.Controls.Add(ibstaTIMO);
			  groupBox1.Controls.Add(ibstaERR);
			  groupBox1.Location = new System.Drawing.Point(352, 163);
			  groupBox1.Name = "groupBox1";
			  groupBox1.Size = new System.Drawing.Size(100, 210);
			  groupBox1.TabIndex = 43;
			  groupBox1.TabStop = false;
			  groupBox1.Text = "Ibsta Status";
			  // 
			  // ibstaDCAS1
			  // 
			  ibstaDCAS1.AutoSize = true;
			  ibstaDCAS1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaDCAS1.Location = new System.Drawing.Point(71, 184);
			  ibstaDCAS1.Name = "ibstaDCAS1";
			  ibstaDCAS1.Size = new System.Drawing.Size(18, 13);
			  ibstaDCAS1.TabIndex = 27;
			  ibstaDCAS1.Text = "x1";
			  // 
			  // ibstaDTAS1
			  // 
			  ibstaDTAS1.AutoSize = true;
			  ibstaDTAS1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaDTAS1.Location = new System.Drawing.Point(71, 171);
			  ibstaDTAS1.Name = "ibstaDTAS1";
			  ibstaDTAS1.Size = new System.Drawing.Size(18, 13);
			  ibstaDTAS1.TabIndex = 26;
			  ibstaDTAS1.Text = "x2";
			  // 
			  // ibstaLACS1
			  // 
			  ibstaLACS1.AutoSize = true;
			  ibstaLACS1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaLACS1.Location = new System.Drawing.Point(71, 158);
			  ibstaLACS1.Name = "ibstaLACS1";
			  ibstaLACS1.Size = new System.Drawing.Size(18, 13);
			  ibstaLACS1.TabIndex = 25;
			  ibstaLACS1.Text = "x4";
			  // 
			  // ibstaTACS1
			  // 
			  ibstaTACS1.AutoSize = true;
			  ibstaTACS1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaTACS1.Location = new System.Drawing.Point(71, 144);
			  ibstaTACS1.Name = "ibstaTACS1";
			  ibstaTACS1.Size = new System.Drawing.Size(18, 13);
			  ibstaTACS1.TabIndex = 24;
			  ibstaTACS1.Text = "x8";
			  // 
			  // ibstaATN1
			  // 
			  ibstaATN1.AutoSize = true;
			  ibstaATN1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaATN1.Location = new System.Drawing.Point(65, 131);
			  ibstaATN1.Name = "ibstaATN1";
			  ibstaATN1.Size = new System.Drawing.Size(24, 13);
			  ibstaATN1.TabIndex = 23;
			  ibstaATN1.Text = "x10";
			  // 
			  // ibstaCIC1
			  // 
			  ibstaCIC1.AutoSize = true;
			  ibstaCIC1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaCIC1.Location = new System.Drawing.Point(65, 118);
			  ibstaCIC1.Name = "ibstaCIC1";
			  ibstaCIC1.Size = new System.Drawing.Size(24, 13);
			  ibstaCIC1.TabIndex = 22;
			  ibstaCIC1.Text = "x20";
			  // 
			  // ibstaRREM1
			  // 
			  ibstaRREM1.AutoSize = true;
			  ibstaRREM1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaRREM1.Location = new System.Drawing.Point(65, 105);
			  ibstaRREM1.Name = "ibstaRREM1";
			  ibstaRREM1.Size = new System.Drawing.Size(24, 13);
			  ibstaRREM1.TabIndex = 21;
			  ibstaRREM1.Text = "x40";
			  // 
			  // ibstaLOK1
			  // 
			  ibstaLOK1.AutoSize = true;
			  ibstaLOK1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaLOK1.Location = new System.Drawing.Point(65, 92);
			  ibstaLOK1.Name = "ibstaLOK1";
			  ibstaLOK1.Size = new System.Drawing.Size(24, 13);
			  ibstaLOK1.TabIndex = 20;
			  ibstaLOK1.Text = "x80";
			  // 
			  // ibstaCMPL1
			  // 
			  ibstaCMPL1.AutoSize = true;
			  ibstaCMPL1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaCMPL1.Location = new System.Drawing.Point(59, 79);
			  ibstaCMPL1.Name = "ibstaCMPL1";
			  ibstaCMPL1.Size = new System.Drawing.Size(30, 13);
			  ibstaCMPL1.TabIndex = 19;
			  ibstaCMPL1.Text = "x100";
			  // 
			  // ibstaRQS1
			  // 
			  ibstaRQS1.AutoSize = true;
			  ibstaRQS1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaRQS1.Location = new System.Drawing.Point(59, 66);
			  ibstaRQS1.Name = "ibstaRQS1";
			  ibstaRQS1.Size = new System.Drawing.Size(30, 13);
			  ibstaRQS1.TabIndex = 18;
			  ibstaRQS1.Text = "x800";
			  // 
			  // ibstaSRQI1
			  // 
			  ibstaSRQI1.AutoSize = true;
			  ibstaSRQI1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaSRQI1.Location = new System.Drawing.Point(53, 53);
			  ibstaSRQI1.Name = "ibstaSRQI1";
			  ibstaSRQI1.Size = new System.Drawing.Size(36, 13);
			  ibstaSRQI1.TabIndex = 17;
			  ibstaSRQI1.Text = "x1000";
			  // 
			  // ibstaEND1
			  // 
			  ibstaEND1.AutoSize = true;
			  ibstaEND1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaEND1.Location = new System.Drawing.Point(53, 40);
			  ibstaEND1.Name = "ibstaEND1";
			  ibstaEND1.Size = new System.Drawing.Size(36, 13);
			  ibstaEND1.TabIndex = 16;
			  ibstaEND1.Text = "x2000";
			  // 
			  // ibstaTIMO1
			  // 
			  ibstaTIMO1.AutoSize = true;
			  ibstaTIMO1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaTIMO1.Location = new System.Drawing.Point(53, 27);
			  ibstaTIMO1.Name = "ibstaTIMO1";
			  ibstaTIMO1.Size = new System.Drawing.Size(36, 13);
			  ibstaTIMO1.TabIndex = 15;
			  ibstaTIMO1.Text = "x4000";
			  // 
			  // ibstaERR1
			  // 
			  ibstaERR1.AutoSize = true;
			  ibstaERR1.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaERR1.Location = new System.Drawing.Point(53, 14);
			  ibstaERR1.Name = "ibstaERR1";
			  ibstaERR1.Size = new System.Drawing.Size(36, 13);
			  ibstaERR1.TabIndex = 14;
			  ibstaERR1.Text = "x8000";
			  // 
			  // ibstaDCAS
			  // 
			  ibstaDCAS.AutoSize = true;
			  ibstaDCAS.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaDCAS.Location = new System.Drawing.Point(6, 183);
			  ibstaDCAS.Name = "ibstaDCAS";
			  ibstaDCAS.Size = new System.Drawing.Size(36, 13);
			  ibstaDCAS.TabIndex = 13;
			  ibstaDCAS.Text = "DCAS";
			  // 
			  // ibstaDTAS
			  // 
			  ibstaDTAS.AutoSize = true;
			  ibstaDTAS.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaDTAS.Location = new System.Drawing.Point(6, 170);
			  ibstaDTAS.Name = "ibstaDTAS";
			  ibstaDTAS.Size = new System.Drawing.Size(36, 13);
			  ibstaDTAS.TabIndex = 12;
			  ibstaDTAS.Text = "DTAS";
			  // 
			  // ibstaLACS
			  // 
			  ibstaLACS.AutoSize = true;
			  ibstaLACS.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaLACS.Location = new System.Drawing.Point(6, 157);
			  ibstaLACS.Name = "ibstaLACS";
			  ibstaLACS.Size = new System.Drawing.Size(34, 13);
			  ibstaLACS.TabIndex = 11;
			  ibstaLACS.Text = "LACS";
			  // 
			  // ibstaTACS
			  // 
			  ibstaTACS.AutoSize = true;
			  ibstaTACS.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaTACS.Location = new System.Drawing.Point(6, 144);
			  ibstaTACS.Name = "ibstaTACS";
			  ibstaTACS.Size = new System.Drawing.Size(35, 13);
			  ibstaTACS.TabIndex = 10;
			  ibstaTACS.Text = "TACS";
			  // 
			  // ibstaATN
			  // 
			  ibstaATN.AutoSize = true;
			  ibstaATN.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaATN.Location = new System.Drawing.Point(6, 131);
			  ibstaATN.Name = "ibstaATN";
			  ibstaATN.Size = new System.Drawing.Size(29, 13);
			  ibstaATN.TabIndex = 9;
			  ibstaATN.Text = "ATN";
			  // 
			  // ibstaCIC
			  // 
			  ibstaCIC.AutoSize = true;
			  ibstaCIC.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaCIC.Location = new System.Drawing.Point(6, 118);
			  ibstaCIC.Name = "ibstaCIC";
			  ibstaCIC.Size = new System.Drawing.Size(24, 13);
			  ibstaCIC.TabIndex = 8;
			  ibstaCIC.Text = "CIC";
			  // 
			  // ibstaRREM
			  // 
			  ibstaRREM.AutoSize = true;
			  ibstaRREM.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaRREM.Location = new System.Drawing.Point(6, 105);
			  ibstaRREM.Name = "ibstaRREM";
			  ibstaRREM.Size = new System.Drawing.Size(39, 13);
			  ibstaRREM.TabIndex = 7;
			  ibstaRREM.Text = "RREM";
			  // 
			  // ibstaLOK
			  // 
			  ibstaLOK.AutoSize = true;
			  ibstaLOK.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaLOK.Location = new System.Drawing.Point(6, 92);
			  ibstaLOK.Name = "ibstaLOK";
			  ibstaLOK.Size = new System.Drawing.Size(28, 13);
			  ibstaLOK.TabIndex = 6;
			  ibstaLOK.Text = "LOK";
			  // 
			  // ibstaCMPL
			  // 
			  ibstaCMPL.AutoSize = true;
			  ibstaCMPL.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaCMPL.Location = new System.Drawing.Point(6, 79);
			  ibstaCMPL.Name = "ibstaCMPL";
			  ibstaCMPL.Size = new System.Drawing.Size(36, 13);
			  ibstaCMPL.TabIndex = 5;
			  ibstaCMPL.Text = "CMPL";
			  // 
			  // ibstaRQS
			  // 
			  ibstaRQS.AutoSize = true;
			  ibstaRQS.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaRQS.Location = new System.Drawing.Point(6, 66);
			  ibstaRQS.Name = "ibstaRQS";
			  ibstaRQS.Size = new System.Drawing.Size(30, 13);
			  ibstaRQS.TabIndex = 4;
			  ibstaRQS.Text = "RQS";
			  // 
			  // ibstaSRQI
			  // 
			  ibstaSRQI.AutoSize = true;
			  ibstaSRQI.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaSRQI.Location = new System.Drawing.Point(6, 53);
			  ibstaSRQI.Name = "ibstaSRQI";
			  ibstaSRQI.Size = new System.Drawing.Size(33, 13);
			  ibstaSRQI.TabIndex = 3;
			  ibstaSRQI.Text = "SRQI";
			  // 
			  // ibstaEND
			  // 
			  ibstaEND.AutoSize = true;
			  ibstaEND.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaEND.Location = new System.Drawing.Point(6, 40);
			  ibstaEND.Name = "ibstaEND";
			  ibstaEND.Size = new System.Drawing.Size(30, 13);
			  ibstaEND.TabIndex = 2;
			  ibstaEND.Text = "END";
			  // 
			  // ibstaTIMO
			  // 
			  ibstaTIMO.AutoSize = true;
			  ibstaTIMO.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaTIMO.Location = new System.Drawing.Point(6, 27);
			  ibstaTIMO.Name = "ibstaTIMO";
			  ibstaTIMO.Size = new System.Drawing.Size(34, 13);
			  ibstaTIMO.TabIndex = 1;
			  ibstaTIMO.Text = "TIMO";
			  // 
			  // ibstaERR
			  // 
			  ibstaERR.AutoSize = true;
			  ibstaERR.ForeColor = System.Drawing.SystemColors.ControlDark;
			  ibstaERR.Location = new System.Drawing.Point(6, 14);
			  ibstaERR.Name = "ibstaERR";
			  ibstaERR.Size = new System.Drawing.Size(30, 13);
			  ibstaERR.TabIndex = 0;
			  ibstaERR.Text = "ERR";
			  // 
			  // label2
			  // 
			  label2.AutoSize = true;
			  label2.Location = new System.Drawing.Point(203, 51);
			  label2.Name = "label2";
			  label2.Size = new System.Drawing.Size(28, 13);
			  label2.TabIndex = 42;
			  label2.Text = "Iberr";
			  // 
			  // label1
			  // 
			  label1.AutoSize = true;
			  label1.Location = new System.Drawing.Point(203, 25);
			  label1.Name = "label1";
			  label1.Size = new System.Drawing.Size(30, 13);
			  label1.TabIndex = 41;
			  label1.Text = "Ibsta";
			  // 
			  // txtIberr
			  // 
			  txtIberr.Location = new System.Drawing.Point(239, 48);
			  txtIberr.Name = "txtIberr";
			  txtIberr.Size = new System.Drawing.Size(82, 20);
			  txtIberr.TabIndex = 40;
			  // 
			  // txtIbsta
			  // 
			  txtIbsta.Location = new System.Drawing.Point(239, 22);
			  txtIbsta.Name = "txtIbsta";
			  txtIbsta.Size = new System.Drawing.Size(82, 20);
			  txtIbsta.TabIndex = 39;
			  // 
			  // Form1
			  // 
			  this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			  this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			  this.ClientSize = new System.Drawing.Size(568, 381);
			  this.Controls.Add(groupBox8);
			  this.Controls.Add(groupBox7);
			  this.Controls.Add(groupBox6);
			  this.Controls.Add(groupBox5);
			  this.Controls.Add(btnExit);
			  this.Controls.Add(groupBox4);
			  this.Controls.Add(groupBox3);
			  this.Controls.Add(groupBox2);
			  this.Controls.Add(groupBox1);
			  this.Controls.Add(label2);
			  this.Controls.Add(label1);
			  this.Controls.Add(txtIberr);
			  this.Controls.Add(txtIbsta);
			  this.Name = "Form1";
			  this.Text = "VC32 GPIB Demo";
			  groupBox8.ResumeLayout(false);
			  groupBox8.PerformLayout();
			  groupBox7.ResumeLayout(false);
			  groupBox7.PerformLayout();
			  groupBox6.ResumeLayout(false);
			  groupBox6.PerformLayout();
			  groupBox5.ResumeLayout(false);
			  groupBox5.PerformLayout();
			  groupBox4.ResumeLayout(false);
			  groupBox3.ResumeLayout(false);
			  groupBox2.ResumeLayout(false);
			  groupBox2.PerformLayout();
			  groupBox1.ResumeLayout(false);
			  groupBox1.PerformLayout();
			  this.ResumeLayout(false);
			  this.PerformLayout();

		}
		#endregion

		/// <summary>
		/// Sends IFC on board 0 only, with no device address, so it works even before Set or
		/// FindLstn.
		/// </summary>
		private void btnSendIFC_Click(object sender, System.EventArgs e) {
			// send IFC
			reset();
			Module1.SendIFC(0);
			// 0x8000 is the ERR bit; for example ibsta 0x8100 gives the error message and 0x0100
			// the success message.
			if ((Module1.ibsta & 0x8000)!=0) {
  			txtResults.Text="Error sending IFC to GPIB0";
			} else {
				txtResults.Text="IFC sent to GPIB0";
			}
			// ErrorCheck comes last so the labels reflect the ibsta and iberr left by the SendIFC
			// call just made.
			ErrorCheck();
		}

		/// <summary>
		/// Only turns labels black and never back to gray, so it relies on reset having run before
		/// the bus call; without it, labels lit by an earlier call would stay lit.
		/// </summary>
		public void ErrorCheck() {
			// Convert.ToString gives decimal, so ibsta 0x2100 appears as 8448 here while the END
			// and CMPL labels (x2000 and x100) light up.
			txtIbsta.Text=Convert.ToString(Module1.ibsta);
			txtIberr.Text=Convert.ToString(Module1.iberr);
			// Set Ibsta variables
			if ((Module1.ibsta & 0x8000)!=0) {					// ERR HIGH
				ibstaERR.ForeColor=Color.Black;
				// iberr is colored only when the ERR bit is set. Only 0 to 7, 10, 11, 12, 14, 15,
				// 16 and 20 have labels; any other code lights no label and appears only in
				// txtIberr.
				if(Module1.iberr==0) {
					iberrEDVR.ForeColor=Color.Black;
					iberrEDVR1.ForeColor=Color.Black;
				}
				if(Module1.iberr==1) {
					iberrECIC.ForeColor=Color.Black;
					iberrECIC1.ForeColor=Color.Black;
				}
				if(Module1.iberr==2) {
					iberrENOL.ForeColor=Color.Black;
					iberrENOL1.ForeColor=Color.Black;
				}
				if(Module1.iberr==3) {
					iberrEADR.ForeColor=Color.Black;
					iberrEADR1.ForeColor=Color.Black;
				}
				if(Module1.iberr==4) {
					iberrEARG.ForeColor=Color.Black;
					iberrEARG1.ForeColor=Color.Black;
				}
				if(Module1.iberr==5) {
					iberrESAC.ForeColor=Color.Black;
					iberrESAC1.ForeColor=Color.Black;
				}
				if(Module1.iberr==6) {
					iberrEABO.ForeColor=Color.Black;
					iberrEABO1.ForeColor=Color.Black;
				}
				if(Module1.iberr==7) {
					iberrENEB.ForeColor=Color.Black;
					iberrENEB1.ForeColor=Color.Black;
				}
				if(Module1.iberr==10) {
					iberrEOIP.ForeColor=Color.Black;
					iberrEOIP1.ForeColor=Color.Black;
				}
				if(Module1.iberr==11) {
					iberrECAP.ForeColor=Color.Black;
					iberrECAP1.ForeColor=Color.Black;
				}
				if(Module1.iberr==12) {
					iberrEFSO.ForeColor=Color.Black;
					iberrEFSO1.ForeColor=Color.Black;
				}
				if(Module1.iberr==14) {
					iberrEBUS.ForeColor=Color.Black;
					iberrEBUS1.ForeColor=Color.Black;
				}
				if(Module1.iberr==15) {
					iberrESTB.ForeColor=Color.Black;
					iberrESTB1.ForeColor=Color.Black;
				}
				if(Module1.iberr==16) {
					iberrESRQ.ForeColor=Color.Black;
					iberrESRQ1.ForeColor=Color.Black;
				}
				if(Module1.iberr==20) {
					iberrETAB.ForeColor=Color.Black;
					iberrETAB1.ForeColor=Color.Black;
				}
			}
			// ibstaERR is blackened inside the block above and ibstaERR1 here, so both end black
			// whenever the ERR bit is set.
			if ((Module1.ibsta & 0x8000)!=0) {ibstaERR1.ForeColor=Color.Black;}
			// Each remaining bit lights its name and mask labels. Bits 0x200 and 0x400 have no
			// labels and show only in the raw ibsta number.
			if ((Module1.ibsta & 0x4000)!=0) {ibstaTIMO.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x4000)!=0) {ibstaTIMO1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x2000)!=0) {ibstaEND.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x2000)!=0) {ibstaEND1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x1000)!=0) {ibstaSRQI.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x1000)!=0) {ibstaSRQI1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x800)!=0) {ibstaRQS.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x800)!=0) {ibstaRQS1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x100)!=0) {ibstaCMPL.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x100)!=0) {ibstaCMPL1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x80)!=0) {ibstaLOK.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x80)!=0) {ibstaLOK1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x40)!=0) {ibstaRREM.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x40)!=0) {ibstaRREM1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x20)!=0) {ibstaCIC.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x20)!=0) {ibstaCIC1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x10)!=0) {ibstaATN.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x10)!=0) {ibstaATN1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x8)!=0) {ibstaTACS.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x8)!=0) {ibstaTACS1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x4)!=0) {ibstaLACS.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x4)!=0) {ibstaLACS1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x2)!=0) {ibstaDTAS.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x2)!=0) {ibstaDTAS1.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x1)!=0) {ibstaDCAS.ForeColor=Color.Black;}
			if ((Module1.ibsta & 0x1)!=0) {ibstaDCAS1.ForeColor=Color.Black;}
		}
		/// <summary>
		/// Returns every ibsta and iberr label to gray, clearing what the previous ErrorCheck lit;
		/// each bus handler calls it before its Module1 call.
		/// </summary>
		public void reset() {
			// Set Ibsta and Iberr variables
			ibstaERR.ForeColor=Color.Gray;
			ibstaERR1.ForeColor=Color.Gray;
			iberrEDVR.ForeColor=Color.Gray;
			iberrEDVR1.ForeColor=Color.Gray;
			iberrECIC.ForeColor=Color.Gray;
			iberrECIC1.ForeColor=Color.Gray;
			iberrENOL.ForeColor=Color.Gray;
			iberrENOL1.ForeColor=Color.Gray;
			iberrEADR.ForeColor=Color.Gray;
			iberrEADR1.ForeColor=Color.Gray;
			iberrEARG.ForeColor=Color.Gray;
			iberrEARG1.ForeColor=Color.Gray;
			iberrESAC.ForeColor=Color.Gray;
			iberrESAC1.ForeColor=Color.Gray;
			iberrEABO.ForeColor=Color.Gray;
			iberrEABO1.ForeColor=Color.Gray;
			iberrENEB.ForeColor=Color.Gray;
			iberrENEB1.ForeColor=Color.Gray;
			iberrEOIP.ForeColor=Color.Gray;
			iberrEOIP1.ForeColor=Color.Gray;
			iberrECAP.ForeColor=Color.Gray;
			iberrECAP1.ForeColor=Color.Gray;
			iberrEFSO.ForeColor=Color.Gray;
			iberrEFSO1.ForeColor=Color.Gray;
			iberrEBUS.ForeColor=Color.Gray;
			iberrEBUS1.ForeColor=Color.Gray;
			iberrESTB.ForeColor=Color.Gray;
			iberrESTB1.ForeColor=Color.Gray;
			iberrESRQ.ForeColor=Color.Gray;
			iberrESRQ1.ForeColor=Color.Gray;
			iberrETAB.ForeColor=Color.Gray;
			iberrETAB1.ForeColor=Color.Gray;
			ibstaTIMO.ForeColor=Color.Gray;
			ibstaTIMO1.ForeColor=Color.Gray;
			ibstaEND.ForeColor=Color.Gray;
			ibstaEND1.ForeColor=Color.Gray;
			ibstaSRQI.ForeColor=Color.Gray;
			ibstaSRQI1.ForeColor=Color.Gray;
			ibstaRQS.ForeColor=Color.Gray;
			ibstaRQS1.ForeColor=Color.Gray;
			ibstaCMPL.ForeColor=Color.Gray;
			ibstaCMPL1.ForeColor=Color.Gray;
			ibstaLOK.ForeColor=Color.Gray;
			ibstaLOK1.ForeColor=Color.Gray;
			ibstaRREM.ForeColor=Color.Gray;
			ibstaRREM1.ForeColor=Color.Gray;
			ibstaCIC.ForeColor=Color.Gray;
			ibstaCIC1.ForeColor=Color.Gray;
			ibstaATN.ForeColor=Color.Gray;
			ibstaATN1.ForeColor=Color.Gray;
			ibstaTACS.ForeColor=Color.Gray;
			ibstaTACS1.ForeColor=Color.Gray;
			ibstaLACS.ForeColor=Color.Gray;
			ibstaLACS1.ForeColor=Color.Gray;
			ibstaDTAS.ForeColor=Color.Gray;
			ibstaDTAS1.ForeColor=Color.Gray;
			ibstaDCAS.ForeColor=Color.Gray;
			ibstaDCAS1.ForeColor=Color.Gray;
		}

		private void btnDevClr_Click(object sender, System.EventArgs e) {
			// send Device Clear
			reset();
			// Module1.addr is the address stored by btnSet_Click, narrowed to short. If Set was
			// never used, it is whatever Module1.addr holds at startup.
			Module1.DevClear(0,(short)Module1.addr);
			if ((Module1.ibsta & 0x8000)!=0) {
  			txtResults.Text="Error with Device Clear";
			} else {
				txtResults.Text="Device Clear sent to device";
			}
			ErrorCheck();
		}

		/// <summary>
		/// Sends a trigger to the device at Module1.addr on board 0, following the same reset,
		/// call, message and ErrorCheck order as the other bus handlers.
		/// </summary>
		private void btnTrigger_Click(object sender, System.EventArgs e) {
			reset();
			Module1.Trigger(0,(short)Module1.addr);
			if ((Module1.ibsta & 0x8000)!=0) {
				txtResults.Text="Error Sending Trigger to device";
			} else {
				txtResults.Text="Trigger sent to device";
			}
			ErrorCheck();
		}

		/// <summary>
		/// Handlers read Module1.addr each time they are clicked, so a newly set address applies to
		/// the next command.
		/// </summary>
		private void btnSet_Click(object sender, System.EventArgs e) {
			int address;
			// Empty or non-numeric text leaves Module1.addr unchanged and shows no message. TryParse
			// accepts leading and trailing white space, so "5" followed by a newline in this
			// multiline box still gives 5. The value is not range-checked before it is stored.
			if (txtAddr.Text != "" && int.TryParse(txtAddr.Text, out address)) { Module1.addr = address; }
		}

		/// <summary>
		/// Looks for listeners at addresses 0 to 30. The board answers at its own address 0 as
		/// entry 0, so the devices are entries 1 to ibcnt - 1, and the first becomes the address.
		/// </summary>
		private void btnFindLstn_Click(object sender, System.EventArgs e) {
			// Both arrays have 32 slots: addresses 0 to 30 plus the end marker at index 31.
			short[] padlist=new short[32];
			short[] resultlist=new short[32];
			for (short i=0; i<=30; i++) padlist[i]=i;
			padlist[31]=-1;		// NOADDR ends the list
			reset();
			// The limit 31 caps how many results FindLstn may write into resultlist, and ibcnt
			// then holds how many it found.
			Module1.FindLstn(0,padlist,resultlist,31);
			// For example, with entries 0, 5 and 12 returned, ibcnt is 3, the address becomes 5
			// and the text reads "Address's found 5 12".
			if (Module1.ibcnt>1) {
				Module1.addr=resultlist[1];
				// Writes the found address into txtAddr so that the box and Module1.addr agree
				// without pressing Set.
				txtAddr.Text=Convert.ToString(Module1.addr);
				txtResults.Text="Address's found";
				for (int i=1; i<Module1.ibcnt; i++) txtResults.Text+=" "+resultlist[i];
			} else {
				txtResults.Text="No Address's found";
			}
			ErrorCheck();
		}

		private void btnSendRST_Click(object sender, System.EventArgs e) {
			reset();
			// The count 4 is the length of "*RST"; no CR or LF is added here, unlike
			// btnSend_Click.
			Module1.Send(0,(short)Module1.addr,"*RST",4,Module1.DABend);
			if ((Module1.ibsta & 0x8000)!=0) {
				txtResults.Text="Error Sending *RST";
			} else {
				txtResults.Text="*RST sent to device";
			}
			ErrorCheck();
		}

		private void btnSendCLS_Click(object sender, System.EventArgs e) {
			reset();
			// Same as btnSendRST_Click, with the four characters of "*CLS".
			Module1.Send(0,(short)Module1.addr,"*CLS",4,Module1.DABend);
			if ((Module1.ibsta & 0x8000)!=0) {
				txtResults.Text="Error Sending *CLS";
			} else {
				txtResults.Text="*CLS sent to device";
			}
			ErrorCheck();
		}

		private void btnSPoll_Click(object sender, System.EventArgs e) {
			short stb;
			reset();
			// The status byte comes back through stb and is shown in decimal, only when the ERR
			// bit is clear.
			Module1.ReadStatusByte(0,(short)Module1.addr,out stb);
			if ((Module1.ibsta & 0x8000)!=0) {
				txtResults.Text="Error Serial Poll";
			} else {
				txtResults.Text="Serial poll response for device = "+stb;
			}
			ErrorCheck();
		}

		/// <summary>
		/// Sends the command with the terminators checked under Command Terminators. With Auto
		/// Query checked, a command holding "?" is read back at once.
		/// </summary>
		private void btnSend_Click(object sender, System.EventArgs e) {
			string cmd=txtSend.Text;
			// The terminators are added in the order CR then LF; for example "*IDN?" with both
			// checked becomes "*IDN?\r\n", seven characters, and that length is the count passed
			// to Send.
			if (ckCR.Checked) cmd+="\r";
			if (ckLF.Checked) cmd+="\n";
			reset();
			Module1.Send(0,(short)Module1.addr,cmd,cmd.Length,Module1.DABend);
			if ((Module1.ibsta & 0x8000)!=0) {
				txtResults.Text="Error Sending Command";
			} else if (ckAuto.Checked && cmd.IndexOf('?')>=0) {
				// btnRead_Click runs its own reset, Receive and ErrorCheck, so the labels and
				// txtResults then show the read and not the send; the ErrorCheck below repeats the
				// same values.
				btnRead_Click(btnRead,e);
			} else {
				// The echo includes any CR or LF added above, which the multiline box shows as
				// line breaks.
				txtResults.Text="Send String => "+cmd;
			}
			ErrorCheck();
		}

		private void btnRead_Click(object sender, System.EventArgs e) {
			// A reply is read into a fixed 256-byte buffer, whose length is the count passed to
			// Receive, so longer replies are not taken in one click.
			byte[] rd=new byte[256];
			reset();
			Module1.Receive(0,(short)Module1.addr,rd,rd.Length,Module1.STOPend);
			if ((Module1.ibsta & 0x8000)!=0) {
				txtResults.Text="Error Reading";
			} else {
				// Only the first ibcnt bytes are decoded; for example a reply "1.23\n" sets ibcnt
				// to 5 and shows those five characters.
				txtResults.Text=System.Text.Encoding.ASCII.GetString(rd,0,Module1.ibcnt);
			}
			ErrorCheck();
		}

		/// <summary>
		/// Passes 1 to Module1.exit; this method does not close the form itself.
		/// </summary>
		private void btnExit_Click(object sender, System.EventArgs e) {
			Module1.exit(1);
		}
	}
}
