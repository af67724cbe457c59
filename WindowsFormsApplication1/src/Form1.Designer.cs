namespace WindowsFormsApplication1
{
    partial class Form1
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
            this.button1 = new System.Windows.Forms.Button();
            this.dataGridView1 = new System.Windows.Forms.DataGridView();
            this.labelInputPoints = new System.Windows.Forms.Label();
            this.button4 = new System.Windows.Forms.Button();
            this.label9 = new System.Windows.Forms.Label();
            this.comboBoxK121InputType = new System.Windows.Forms.ComboBox();
            this.numericUpDownPointNr = new System.Windows.Forms.NumericUpDown();
            this.labelPointNR = new System.Windows.Forms.Label();
            this.K121Input = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.K121Output = new System.Windows.Forms.DataGridViewTextBoxColumn();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDownPointNr)).BeginInit();
            this.SuspendLayout();
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(74, 61);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(286, 40);
            this.button1.TabIndex = 0;
            this.button1.Text = "Create New Table";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // dataGridView1
            // 
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView1.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.K121Input,
            this.K121Output});
            this.dataGridView1.Location = new System.Drawing.Point(74, 140);
            this.dataGridView1.Name = "dataGridView1";
            this.dataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect;
            this.dataGridView1.Size = new System.Drawing.Size(286, 150);
            this.dataGridView1.TabIndex = 6;
            this.dataGridView1.Visible = false;
            this.dataGridView1.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView1_CellClick);
            this.dataGridView1.CellEndEdit += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView1_CellEndEdit);
            // 
            // labelInputPoints
            // 
            this.labelInputPoints.AutoSize = true;
            this.labelInputPoints.Location = new System.Drawing.Point(71, 116);
            this.labelInputPoints.Name = "labelInputPoints";
            this.labelInputPoints.Size = new System.Drawing.Size(63, 13);
            this.labelInputPoints.TabIndex = 7;
            this.labelInputPoints.Text = "Input Points";
            // 
            // button4
            // 
            this.button4.Location = new System.Drawing.Point(74, 315);
            this.button4.Name = "button4";
            this.button4.Size = new System.Drawing.Size(286, 42);
            this.button4.TabIndex = 22;
            this.button4.Text = "TXPROG File Export";
            this.button4.UseVisualStyleBackColor = true;
            this.button4.Click += new System.EventHandler(this.button4_Click);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(71, 9);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(128, 13);
            this.label9.TabIndex = 23;
            this.label9.Text = "TDUNI/TXUNI input type";
            // 
            // comboBoxK121InputType
            // 
            this.comboBoxK121InputType.DisplayMember = "0";
            this.comboBoxK121InputType.FormattingEnabled = true;
            this.comboBoxK121InputType.Items.AddRange(new object[] {
            "Current -24000uA +24000uA",
            "Voltage -150mV +150mV",
            "Voltage -30000mV +30000mV"});
            this.comboBoxK121InputType.Location = new System.Drawing.Point(74, 24);
            this.comboBoxK121InputType.Name = "comboBoxK121InputType";
            this.comboBoxK121InputType.Size = new System.Drawing.Size(180, 21);
            this.comboBoxK121InputType.TabIndex = 24;
            this.comboBoxK121InputType.SelectedIndexChanged += new System.EventHandler(this.comboBoxK121InputType_SelectedIndexChanged);
            // 
            // numericUpDownPointNr
            // 
            this.numericUpDownPointNr.Location = new System.Drawing.Point(276, 25);
            this.numericUpDownPointNr.Maximum = new decimal(new int[] {
            50,
            0,
            0,
            0});
            this.numericUpDownPointNr.Minimum = new decimal(new int[] {
            2,
            0,
            0,
            0});
            this.numericUpDownPointNr.Name = "numericUpDownPointNr";
            this.numericUpDownPointNr.Size = new System.Drawing.Size(84, 20);
            this.numericUpDownPointNr.TabIndex = 25;
            this.numericUpDownPointNr.Value = new decimal(new int[] {
            2,
            0,
            0,
            0});
            // 
            // labelPointNR
            // 
            this.labelPointNR.AutoSize = true;
            this.labelPointNR.Location = new System.Drawing.Point(273, 9);
            this.labelPointNR.Name = "labelPointNR";
            this.labelPointNR.Size = new System.Drawing.Size(87, 13);
            this.labelPointNR.TabIndex = 26;
            this.labelPointNR.Text = "Number of points";
            // 
            // K121Input
            // 
            this.K121Input.HeaderText = "TDUNI/TXUNI Input";
            this.K121Input.Name = "K121Input";
            // 
            // K121Output
            // 
            this.K121Output.HeaderText = "TDUNI/TXUNI Output";
            this.K121Output.Name = "K121Output";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(433, 375);
            this.Controls.Add(this.button4);
            this.Controls.Add(this.labelPointNR);
            this.Controls.Add(this.numericUpDownPointNr);
            this.Controls.Add(this.comboBoxK121InputType);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.labelInputPoints);
            this.Controls.Add(this.dataGridView1);
            this.Controls.Add(this.button1);
            this.Name = "Form1";
            this.Text = "TDUNI/TXUNI Custom mV/mA Tool";
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDownPointNr)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.DataGridView dataGridView1;
        private System.Windows.Forms.Label labelInputPoints;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.ComboBox comboBoxK121InputType;
        private System.Windows.Forms.Button button4;
        private System.Windows.Forms.NumericUpDown numericUpDownPointNr;
        private System.Windows.Forms.Label labelPointNR;
        private System.Windows.Forms.DataGridViewTextBoxColumn K121Input;
        private System.Windows.Forms.DataGridViewTextBoxColumn K121Output;
    }
}
