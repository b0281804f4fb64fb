namespace GUI
{
    partial class GoogleCalendarTest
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
            this.btnGetEvents = new System.Windows.Forms.Button();
            this.txtResults = new System.Windows.Forms.TextBox();
            this.btnNewEvent = new System.Windows.Forms.Button();
            this.btnConnect = new System.Windows.Forms.Button();
            this.btnResetPerms = new System.Windows.Forms.Button();
            this.SuspendLayout();
            //
            // btnGetEvents
            //
            this.btnGetEvents.Location = new System.Drawing.Point(218, 524);
            this.btnGetEvents.Name = "btnGetEvents";
            this.btnGetEvents.Size = new System.Drawing.Size(154, 33);
            this.btnGetEvents.TabIndex = 1;
            this.btnGetEvents.Text = "Get Events";
            this.btnGetEvents.UseVisualStyleBackColor = true;
            this.btnGetEvents.Click += new System.EventHandler(this.btnGetEvents_Click);
            //
            // txtResults
            //
            this.txtResults.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.txtResults.Location = new System.Drawing.Point(12, 12);
            this.txtResults.Multiline = true;
            this.txtResults.Name = "txtResults";
            this.txtResults.Size = new System.Drawing.Size(498, 499);
            this.txtResults.TabIndex = 8;
            //
            // btnNewEvent
            //
            this.btnNewEvent.Location = new System.Drawing.Point(378, 524);
            this.btnNewEvent.Name = "btnNewEvent";
            this.btnNewEvent.Size = new System.Drawing.Size(132, 33);
            this.btnNewEvent.TabIndex = 9;
            this.btnNewEvent.Text = "New Event";
            this.btnNewEvent.UseVisualStyleBackColor = true;
            this.btnNewEvent.Click += new System.EventHandler(this.btnNewEvent_Click);
            //
            // btnConnect
            //
            this.btnConnect.Location = new System.Drawing.Point(92, 520);
            this.btnConnect.Name = "btnConnect";
            this.btnConnect.Size = new System.Drawing.Size(74, 37);
            this.btnConnect.TabIndex = 10;
            this.btnConnect.Text = "Connect";
            this.btnConnect.UseVisualStyleBackColor = true;
            this.btnConnect.Click += new System.EventHandler(this.btnConnect_Click);
            //
            // btnResetPerms
            //
            this.btnResetPerms.Location = new System.Drawing.Point(12, 520);
            this.btnResetPerms.Name = "btnResetPerms";
            this.btnResetPerms.Size = new System.Drawing.Size(74, 37);
            this.btnResetPerms.TabIndex = 11;
            this.btnResetPerms.Text = "Reset Perms";
            this.btnResetPerms.UseVisualStyleBackColor = true;
            this.btnResetPerms.Click += new System.EventHandler(this.btnResetPerms_Click);
            //
            // GoogleCalendarTest
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(518, 569);
            this.Controls.Add(this.btnResetPerms);
            this.Controls.Add(this.btnConnect);
            this.Controls.Add(this.btnNewEvent);
            this.Controls.Add(this.txtResults);
            this.Controls.Add(this.btnGetEvents);
            this.Name = "GoogleCalendarTest";
            this.Text = "GoogleCalendarTest";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal System.Windows.Forms.Button btnGetEvents;
        internal System.Windows.Forms.TextBox txtResults;
        internal System.Windows.Forms.Button btnNewEvent;
        internal System.Windows.Forms.Button btnConnect;
        internal System.Windows.Forms.Button btnResetPerms;
    }
}
