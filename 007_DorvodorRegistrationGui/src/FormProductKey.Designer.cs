namespace Dorvodor.Registration.Gui
{
    partial class FormProductKey
    {
        private int currentSectionIndex;
        private int currentSectionSelectionStart;
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        private System.Windows.Forms.Button buttonRegisterOnline;
        private System.Windows.Forms.Label labelInstructions;
        private System.Windows.Forms.TextBox textBoxProductKey0;
        private System.Windows.Forms.TextBox textBoxProductKey1;
        private System.Windows.Forms.TextBox textBoxProductKey2;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;

        private ControlBusyAnimation controlBusyAnimation;
        private BackArrow backArrow;
        private System.Windows.Forms.TextBox textBoxStatusMessage;
        private System.Windows.Forms.Button buttonRegisterOffline;
        private System.Windows.Forms.WebBrowser webBrowser;
        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel2;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel3;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormProductKey));
            this.buttonRegisterOnline = new System.Windows.Forms.Button();
            this.labelInstructions = new System.Windows.Forms.Label();
            this.textBoxProductKey0 = new System.Windows.Forms.TextBox();
            this.textBoxProductKey1 = new System.Windows.Forms.TextBox();
            this.textBoxProductKey2 = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.controlBusyAnimation = new ControlBusyAnimation();
            this.backArrow = new BackArrow();
            this.textBoxStatusMessage = new System.Windows.Forms.TextBox();
            this.buttonRegisterOffline = new System.Windows.Forms.Button();
            this.webBrowser = new System.Windows.Forms.WebBrowser();
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.flowLayoutPanel2 = new System.Windows.Forms.FlowLayoutPanel();
            this.flowLayoutPanel3 = new System.Windows.Forms.FlowLayoutPanel();
            ((System.ComponentModel.ISupportInitialize)(this.backArrow)).BeginInit();
            this.tableLayoutPanel1.SuspendLayout();
            this.flowLayoutPanel1.SuspendLayout();
            this.flowLayoutPanel2.SuspendLayout();
            this.flowLayoutPanel3.SuspendLayout();
            this.SuspendLayout();
            // 
            // buttonRegisterOnline
            // 
            this.buttonRegisterOnline.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.buttonRegisterOnline.Enabled = false;
            this.buttonRegisterOnline.Location = new System.Drawing.Point(63, 3);
            this.buttonRegisterOnline.Name = "buttonRegisterOnline";
            this.buttonRegisterOnline.Size = new System.Drawing.Size(108, 25);
            this.buttonRegisterOnline.TabIndex = 7;
            this.buttonRegisterOnline.Text = "Register Online";
            this.buttonRegisterOnline.UseVisualStyleBackColor = true;
            this.buttonRegisterOnline.Click += new System.EventHandler(this.RegisterOnline_Click);
            // 
            // labelInstructions
            // 
            this.labelInstructions.AutoSize = true;
            this.labelInstructions.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelInstructions.Location = new System.Drawing.Point(3, 0);
            this.labelInstructions.Name = "labelInstructions";
            this.labelInstructions.Size = new System.Drawing.Size(153, 13);
            this.labelInstructions.TabIndex = 0;
            this.labelInstructions.Text = "Please enter your Product Key:";
            // 
            // textBoxProductKey0
            // 
            this.textBoxProductKey0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.textBoxProductKey0.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textBoxProductKey0.Location = new System.Drawing.Point(3, 3);
            this.textBoxProductKey0.MaxLength = 1000;
            this.textBoxProductKey0.Name = "textBoxProductKey0";
            this.textBoxProductKey0.Size = new System.Drawing.Size(60, 20);
            this.textBoxProductKey0.TabIndex = 1;
            this.textBoxProductKey0.Tag = "0";
            this.textBoxProductKey0.TextChanged += new System.EventHandler(this.textBoxProductKey_TextChanged);
            this.textBoxProductKey0.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxProductKey_KeyPress);
            this.textBoxProductKey0.KeyUp += new System.Windows.Forms.KeyEventHandler(this.textBoxProductKey_KeyUp);
            // 
            // textBoxProductKey1
            // 
            this.textBoxProductKey1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.textBoxProductKey1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textBoxProductKey1.Location = new System.Drawing.Point(85, 3);
            this.textBoxProductKey1.MaxLength = 1000;
            this.textBoxProductKey1.Name = "textBoxProductKey1";
            this.textBoxProductKey1.Size = new System.Drawing.Size(60, 20);
            this.textBoxProductKey1.TabIndex = 3;
            this.textBoxProductKey1.Tag = "1";
            this.textBoxProductKey1.TextChanged += new System.EventHandler(this.textBoxProductKey_TextChanged);
            this.textBoxProductKey1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxProductKey_KeyPress);
            this.textBoxProductKey1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.textBoxProductKey_KeyUp);
            // 
            // textBoxProductKey2
            // 
            this.textBoxProductKey2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.textBoxProductKey2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textBoxProductKey2.Location = new System.Drawing.Point(167, 3);
            this.textBoxProductKey2.MaxLength = 1000;
            this.textBoxProductKey2.Name = "textBoxProductKey2";
            this.textBoxProductKey2.Size = new System.Drawing.Size(60, 20);
            this.textBoxProductKey2.TabIndex = 5;
            this.textBoxProductKey2.Tag = "2";
            this.textBoxProductKey2.TextChanged += new System.EventHandler(this.textBoxProductKey_TextChanged);
            this.textBoxProductKey2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxProductKey_KeyPress);
            this.textBoxProductKey2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.textBoxProductKey_KeyUp);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(69, 0);
            this.label2.Name = "label2";
            this.label2.Padding = new System.Windows.Forms.Padding(0, 4, 0, 0);
            this.label2.Size = new System.Drawing.Size(10, 17);
            this.label2.TabIndex = 2;
            this.label2.Text = "-";
            this.label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.Location = new System.Drawing.Point(151, 0);
            this.label3.Name = "label3";
            this.label3.Padding = new System.Windows.Forms.Padding(0, 4, 0, 0);
            this.label3.Size = new System.Drawing.Size(10, 17);
            this.label3.TabIndex = 4;
            this.label3.Text = "-";
            // 
            // controlBusyAnimation
            // 
            this.controlBusyAnimation.Location = new System.Drawing.Point(2, 233);
            this.controlBusyAnimation.Margin = new System.Windows.Forms.Padding(2);
            this.controlBusyAnimation.Name = "controlBusyAnimation";
            this.controlBusyAnimation.Padding = new System.Windows.Forms.Padding(0, 10, 0, 0);
            this.controlBusyAnimation.Size = new System.Drawing.Size(20, 20);
            this.controlBusyAnimation.TabIndex = 9;
            this.controlBusyAnimation.TabStop = false;
            this.controlBusyAnimation.Text = "controlBusyAnimation1";
            this.controlBusyAnimation.Visible = false;
            // 
            // backArrow
            // 
            this.backArrow.Image = ((System.Drawing.Image)(resources.GetObject("backArrow.Image")));
            this.backArrow.Location = new System.Drawing.Point(3, 3);
            this.backArrow.Name = "backArrow";
            this.backArrow.Size = new System.Drawing.Size(30, 20);
            this.backArrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.backArrow.TabIndex = 44;
            this.backArrow.TabStop = false;
            this.backArrow.Click += new System.EventHandler(this.buttonBack_Click);
            // 
            // textBoxStatusMessage
            // 
            this.textBoxStatusMessage.BackColor = System.Drawing.SystemColors.Control;
            this.textBoxStatusMessage.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.textBoxStatusMessage.Location = new System.Drawing.Point(296, 281);
            this.textBoxStatusMessage.Name = "textBoxStatusMessage";
            this.textBoxStatusMessage.ReadOnly = true;
            this.textBoxStatusMessage.Size = new System.Drawing.Size(270, 13);
            this.textBoxStatusMessage.TabIndex = 46;
            this.textBoxStatusMessage.TabStop = false;
            // 
            // buttonRegisterOffline
            // 
            this.buttonRegisterOffline.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.buttonRegisterOffline.Enabled = false;
            this.buttonRegisterOffline.Location = new System.Drawing.Point(177, 3);
            this.buttonRegisterOffline.Name = "buttonRegisterOffline";
            this.buttonRegisterOffline.Size = new System.Drawing.Size(108, 25);
            this.buttonRegisterOffline.TabIndex = 47;
            this.buttonRegisterOffline.Text = "Register Offline";
            this.buttonRegisterOffline.UseVisualStyleBackColor = true;
            this.buttonRegisterOffline.Click += new System.EventHandler(this.RegisterOffline_Click);
            // 
            // webBrowser
            // 
            this.webBrowser.AllowWebBrowserDrop = false;
            this.webBrowser.CausesValidation = false;
            this.webBrowser.IsWebBrowserContextMenuEnabled = false;
            this.webBrowser.Location = new System.Drawing.Point(0, 72);
            this.webBrowser.Margin = new System.Windows.Forms.Padding(0);
            this.webBrowser.MinimumSize = new System.Drawing.Size(20, 20);
            this.webBrowser.Name = "webBrowser";
            this.webBrowser.ScrollBarsEnabled = false;
            this.webBrowser.Size = new System.Drawing.Size(319, 149);
            this.webBrowser.TabIndex = 56;
            this.webBrowser.WebBrowserShortcutsEnabled = false;
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 336F));
            this.tableLayoutPanel1.Controls.Add(this.labelInstructions, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.webBrowser, 0, 2);
            this.tableLayoutPanel1.Controls.Add(this.flowLayoutPanel1, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.controlBusyAnimation, 0, 3);
            this.tableLayoutPanel1.Controls.Add(this.flowLayoutPanel2, 0, 4);
            this.tableLayoutPanel1.Location = new System.Drawing.Point(247, 34);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 5;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 159F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(336, 317);
            this.tableLayoutPanel1.TabIndex = 57;
            // 
            // flowLayoutPanel1
            // 
            this.flowLayoutPanel1.Controls.Add(this.textBoxProductKey0);
            this.flowLayoutPanel1.Controls.Add(this.label2);
            this.flowLayoutPanel1.Controls.Add(this.textBoxProductKey1);
            this.flowLayoutPanel1.Controls.Add(this.label3);
            this.flowLayoutPanel1.Controls.Add(this.textBoxProductKey2);
            this.flowLayoutPanel1.Location = new System.Drawing.Point(3, 23);
            this.flowLayoutPanel1.Name = "flowLayoutPanel1";
            this.flowLayoutPanel1.Size = new System.Drawing.Size(251, 29);
            this.flowLayoutPanel1.TabIndex = 1;
            // 
            // flowLayoutPanel2
            // 
            this.flowLayoutPanel2.Controls.Add(this.backArrow);
            this.flowLayoutPanel2.Controls.Add(this.flowLayoutPanel3);
            this.flowLayoutPanel2.Location = new System.Drawing.Point(3, 281);
            this.flowLayoutPanel2.Name = "flowLayoutPanel2";
            this.flowLayoutPanel2.Size = new System.Drawing.Size(330, 33);
            this.flowLayoutPanel2.TabIndex = 57;
            // 
            // flowLayoutPanel3
            // 
            this.flowLayoutPanel3.Controls.Add(this.buttonRegisterOffline);
            this.flowLayoutPanel3.Controls.Add(this.buttonRegisterOnline);
            this.flowLayoutPanel3.Location = new System.Drawing.Point(39, 3);
            this.flowLayoutPanel3.Name = "flowLayoutPanel3";
            this.flowLayoutPanel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.flowLayoutPanel3.Size = new System.Drawing.Size(288, 33);
            this.flowLayoutPanel3.TabIndex = 58;
            // 
            // FormProductKey
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.ClientSize = new System.Drawing.Size(586, 354);
            this.Controls.Add(this.tableLayoutPanel1);
            this.Controls.Add(this.textBoxStatusMessage);
            this.Name = "FormProductKey";
            this.Shown += new System.EventHandler(this.Form_Shown);
            this.Controls.SetChildIndex(this.textBoxStatusMessage, 0);
            this.Controls.SetChildIndex(this.tableLayoutPanel1, 0);
            ((System.ComponentModel.ISupportInitialize)(this.backArrow)).EndInit();
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel1.PerformLayout();
            this.flowLayoutPanel1.ResumeLayout(false);
            this.flowLayoutPanel1.PerformLayout();
            this.flowLayoutPanel2.ResumeLayout(false);
            this.flowLayoutPanel3.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
