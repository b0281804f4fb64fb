namespace GUI
{
    partial class ImportDriverEmploymentHistoryFromWebApp
    {
        private System.ComponentModel.IContainer components;

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.btnExit = new System.Windows.Forms.Button();
            this.btnMoveDocs = new System.Windows.Forms.Button();
            this.ddlServiceContract = new HintedComboBox();
            System.Windows.Forms.Label Label3 = new System.Windows.Forms.Label();
            System.Windows.Forms.Label Label1 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            //
            // btnExit
            //
            this.btnExit.Location = new System.Drawing.Point(298, 73);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(70, 25);
            this.btnExit.TabIndex = 406;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            //
            // btnMoveDocs
            //
            this.btnMoveDocs.Location = new System.Drawing.Point(222, 73);
            this.btnMoveDocs.Name = "btnMoveDocs";
            this.btnMoveDocs.Size = new System.Drawing.Size(70, 25);
            this.btnMoveDocs.TabIndex = 405;
            this.btnMoveDocs.Text = "Import";
            this.btnMoveDocs.UseVisualStyleBackColor = true;
            this.btnMoveDocs.Click += new System.EventHandler(this.btnMoveDocs_Click);
            //
            // ddlServiceContract
            //
            this.ddlServiceContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlServiceContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlServiceContract.FormattingEnabled = true;
            this.ddlServiceContract.Location = new System.Drawing.Point(110, 12);
            this.ddlServiceContract.Name = "ddlServiceContract";
            this.ddlServiceContract.Size = new System.Drawing.Size(258, 21);
            this.ddlServiceContract.Strict = true;
            this.ddlServiceContract.TabIndex = 403;
            //
            // Label3
            //
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(18, 15);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(86, 13);
            Label3.TabIndex = 404;
            Label3.Text = "Service Contract";
            //
            // Label1
            //
            Label1.Location = new System.Drawing.Point(18, 113);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(444, 82);
            Label1.TabIndex = 408;
            Label1.Text = "This will delete all previously imported records for selected contract that were imported from web apps and reimport them. Any mods made to existing records will be lost.";
            //
            // ImportDriverEmploymentHistoryFromWebApp
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(522, 261);
            this.Controls.Add(Label1);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnMoveDocs);
            this.Controls.Add(this.ddlServiceContract);
            this.Controls.Add(Label3);
            this.Name = "ImportDriverEmploymentHistoryFromWebApp";
            this.Text = "Import Driver Employment History From Web App";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal System.Windows.Forms.Button btnExit;
        internal System.Windows.Forms.Button btnMoveDocs;
        internal HintedComboBox ddlServiceContract;
    }
}
