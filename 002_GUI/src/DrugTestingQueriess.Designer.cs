using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    
    
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class DrugTestingQueriess : System.Windows.Forms.Form
    {
        
        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
        
        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        
        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new global::System.ComponentModel.ComponentResourceManager(typeof(DrugTestingQueriess));
            this.dgItems = new global::System.Windows.Forms.DataGridView();
            ((global::System.ComponentModel.ISupportInitialize)(this.dgItems)).BeginInit();
            base.SuspendLayout();
            this.dgItems.ColumnHeadersHeightSizeMode = global::System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgItems.Dock = global::System.Windows.Forms.DockStyle.Fill;
            this.dgItems.Location = new global::System.Drawing.Point(0, 0);
            this.dgItems.Name = "dgItems";
            this.dgItems.Size = new global::System.Drawing.Size(1245, 613);
            this.dgItems.TabIndex = 0;
            this.AutoScaleDimensions = new global::System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            base.ClientSize = new global::System.Drawing.Size(1245, 613);
            base.Controls.Add(this.dgItems);
            this.Icon = (global::System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.Name = "DrugTestingQueriess";
            this.Text = "Drug Testing Queriess";
            ((global::System.ComponentModel.ISupportInitialize)(this.dgItems)).EndInit();
            base.ResumeLayout(false);
        }

        private System.Windows.Forms.DataGridView _dgItems;
        internal virtual System.Windows.Forms.DataGridView dgItems
        {
            get
            {
                return this._dgItems;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._dgItems = value;
            }
        }
    }
}
