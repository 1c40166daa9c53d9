namespace vc64_GpibKybd
{
    partial class Form1
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        private System.Windows.Forms.GroupBox groupBox8;
        private System.Windows.Forms.CheckBox ckAuto;
        private System.Windows.Forms.Button btnRead;
        private System.Windows.Forms.TextBox txtResults;
        private System.Windows.Forms.GroupBox groupBox7;
        private System.Windows.Forms.TextBox txtSend;
        private System.Windows.Forms.Button btnSend;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.Button btnSet;
        private System.Windows.Forms.TextBox txtAddr;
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
        private System.Windows.Forms.TextBox txtIberr;
        private System.Windows.Forms.TextBox txtIbsta;
        public System.Windows.Forms.PictureBox ImageICS;
    }
}
