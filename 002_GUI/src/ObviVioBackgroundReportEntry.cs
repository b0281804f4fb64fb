/*
 * A Windows Forms dialog for reprocessing obviVio payloads. The Load button reads one stored
 * payload from the obviVioLog table by its numeric id into a multiline text box, where it can be
 * edited. The Process button passes the box's text to obviVio.BackgroundReportUpdate to be saved.
 * Each click opens and disposes its own SQL connection, and any failure is shown in the
 * MessageError dialog rather than thrown.
 */
using System;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated()]
    public class ObviVioBackgroundReportEntry : Form
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                // This runs in finally so the form's own resources are still released if disposing
                // the component list throws.
                base.Dispose(disposing);
            }
        }

        public ObviVioBackgroundReportEntry()
        {
            // The handler is attached before InitializeComponent. It fires when the form first
            // loads and clears both fields.
            Load += ObviVioBackgroundReportEntry_Load;
            InitializeComponent();
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        private Button _btnLoad;

        internal virtual Button btnLoad
        {
            get
            {
                return _btnLoad;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the old button and attaching to the new one keeps exactly one
                // Click subscription when the property is reassigned. Synchronized locks on the
                // form instance during the swap.
                EventHandler evntDelegate = btnLoad_Click;
                var withEventsField_btnLoad = _btnLoad;
                if (withEventsField_btnLoad != null)
                    withEventsField_btnLoad.Click -= evntDelegate;
                _btnLoad = value;
                withEventsField_btnLoad = _btnLoad;
                if (withEventsField_btnLoad != null)
                    withEventsField_btnLoad.Click += evntDelegate;
            }
        }

        private GroupBox _GroupBox1;

        internal virtual GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        private TextBox _txtPayload;

        internal virtual TextBox txtPayload
        {
            get
            {
                return _txtPayload;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPayload = value;
            }
        }

        private Button _btnCancel;

        internal virtual Button btnCancel
        {
            get
            {
                return _btnCancel;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _btnCancel = value;
            }
        }

        private Button _btnProcess;

        internal virtual Button btnProcess
        {
            get
            {
                return _btnProcess;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the same swap as btnLoad, so that btnProcess_Click stays wired to
                // whichever button is assigned.
                EventHandler evntDelegate = btnProcess_Click;
                var withEventsField_btnProcess = _btnProcess;
                if (withEventsField_btnProcess != null)
                    withEventsField_btnProcess.Click -= evntDelegate;
                _btnProcess = value;
                withEventsField_btnProcess = _btnProcess;
                if (withEventsField_btnProcess != null)
                    withEventsField_btnProcess.Click += evntDelegate;
            }
        }

        private Label _Label1;

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private NumericTextbox _txtLogId;

        internal virtual NumericTextbox txtLogId
        {
            get
            {
                return _txtLogId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLogId = value;
            }
        }

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ObviVioBackgroundReportEntry));
            btnLoad = new Button();
            GroupBox1 = new GroupBox();
            txtPayload = new TextBox();
            btnCancel = new Button();
            btnProcess = new Button();
            Label1 = new Label();
            txtLogId = new NumericTextbox();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // btnLoad
            // 
            btnLoad.Location = new System.Drawing.Point(200, 10);
            btnLoad.Name = "btnLoad";
            btnLoad.Size = new System.Drawing.Size(75, 23);
            btnLoad.TabIndex = 1;
            btnLoad.Text = "Load";
            btnLoad.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            GroupBox1.Controls.Add(txtPayload);
            GroupBox1.Location = new System.Drawing.Point(12, 39);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(776, 370);
            GroupBox1.TabIndex = 2;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Payload";
            // 
            // txtPayload
            // 
            txtPayload.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtPayload.Location = new System.Drawing.Point(6, 19);
            txtPayload.Multiline = true;
            txtPayload.Name = "txtPayload";
            txtPayload.ScrollBars = ScrollBars.Vertical;
            txtPayload.Size = new System.Drawing.Size(764, 345);
            txtPayload.TabIndex = 0;
            // 
            // btnCancel
            // 
            btnCancel.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnCancel.DialogResult = DialogResult.Cancel;
            btnCancel.Location = new System.Drawing.Point(632, 415);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new System.Drawing.Size(75, 23);
            btnCancel.TabIndex = 3;
            btnCancel.Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            // 
            // btnProcess
            // 
            btnProcess.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnProcess.DialogResult = DialogResult.Cancel;
            btnProcess.Location = new System.Drawing.Point(713, 415);
            btnProcess.Name = "btnProcess";
            btnProcess.Size = new System.Drawing.Size(75, 23);
            btnProcess.TabIndex = 4;
            btnProcess.Text = "Process";
            btnProcess.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(76, 13);
            Label1.TabIndex = 5;
            Label1.Text = "Load by log id:";
            // 
            // txtLogId
            // 
            txtLogId.allowDecimals = false;
            txtLogId.Location = new System.Drawing.Point(94, 12);
            txtLogId.Name = "txtLogId";
            txtLogId.paddedLength = 0;
            txtLogId.Size = new System.Drawing.Size(100, 20);
            txtLogId.TabIndex = 0;
            // 
            // ObviVioBackgroundReportEntry
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            CancelButton = btnCancel;
            ClientSize = new System.Drawing.Size(800, 450);
            Controls.Add(txtLogId);
            Controls.Add(Label1);
            Controls.Add(btnProcess);
            Controls.Add(btnCancel);
            Controls.Add(GroupBox1);
            Controls.Add(btnLoad);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "ObviVioBackgroundReportEntry";
            Text = "ObviVioBackgroundReportEntry";
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Both boxes start empty, so Load has no id until the user types one.
        /// </summary>
        private void ObviVioBackgroundReportEntry_Load(object sender, EventArgs e)
        {
            txtLogId.Text = "";
            txtPayload.Text = "";
        }

        private void btnLoad_Click(object sender, EventArgs e)
        {
            try
            {
                using (var conn = new SqlConnection(Logic.Database.ConnectionString))
                {
                    conn.Open();
                    // The id is sent as a parameter, not concatenated into the SQL. ExecuteScalar
                    // returns the payload column of the first matching row.
                    var cmd = new SqlCommand("SELECT payload FROM obviVioLog WHERE id=@logId", conn);
                    // Math.Round uses banker's rounding, so 4.5 gives 4 and 12 stays 12. The
                    // checked cast throws OverflowException for a value beyond the int range, and
                    // that exception reaches the catch below.
                    cmd.Parameters.AddWithValue("logId", checked((int)Math.Round(txtLogId.Value)));
                    // When no row matches, the scalar is null and the box shows empty.
                    txtPayload.Text = Conversions.ToString(cmd.ExecuteScalar());
                }
            }
            catch (Exception ex)
            {
                // Connection, conversion and query failures all land here, and the box keeps its
                // previous text.
                My.MyProject.Forms.MessageError.ShowDialog("Error", "Error loading log id", ex);
            }
        }

        private void btnProcess_Click(object sender, EventArgs e)
        {
            try
            {
                using (var conn = new SqlConnection(Logic.Database.ConnectionString))
                {
                    conn.Open();
                    // Whatever text is in the box is saved, whether it was loaded or typed. The
                    // using block disposes the connection whether Save returns or throws.
                    new obviVio.BackgroundReportUpdate(txtPayload.Text).Save(conn);
                }
            }
            catch (Exception ex)
            {
                // A failure while saving is reported here, and the payload text stays in the box.
                My.MyProject.Forms.MessageError.ShowDialog("Error", "Error processing payload", ex);
            }
        }
    }
}
