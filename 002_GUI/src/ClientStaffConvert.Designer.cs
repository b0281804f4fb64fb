namespace GUI;

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

[DesignerGenerated]
public partial class ClientStaffConvert : Form
{
    private System.ComponentModel.IContainer components;

    [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Button1")]
    private Button _Button1;

    [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("TextBox1")]
    private TextBox _TextBox1;

    [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Label1")]
    private Label _Label1;

    public ClientStaffConvert()
    {
        InitializeComponent();
    }

    // Form overrides dispose to clean up the component list.
    [System.Diagnostics.DebuggerNonUserCode()]
    protected override void Dispose(bool disposing)
    {
        try
        {
            if (disposing && components is not null)
            {
                components.Dispose();
            }
        }
        finally
        {
            base.Dispose(disposing);
        }
    }

    // NOTE: The following procedure is required by the Windows Form Designer
    // It can be modified using the Windows Form Designer.  
    // Do not modify it using the code editor.
    [System.Diagnostics.DebuggerStepThrough()]
    private void InitializeComponent()
    {
        Button1 = new Button();
        TextBox1 = new TextBox();
        Label1 = new Label();
        SuspendLayout();
        // 
        // Button1
        // 
        Button1.Location = new System.Drawing.Point(63, 158);
        Button1.Name = "Button1";
        Button1.Size = new System.Drawing.Size(93, 46);
        Button1.TabIndex = 0;
        Button1.Text = "Import";
        Button1.UseVisualStyleBackColor = true;
        // 
        // TextBox1
        // 
        TextBox1.Location = new System.Drawing.Point(84, 49);
        TextBox1.Name = "TextBox1";
        TextBox1.Size = new System.Drawing.Size(154, 20);
        TextBox1.TabIndex = 1;
        // 
        // Label1
        // 
        Label1.AutoSize = true;
        Label1.Location = new System.Drawing.Point(17, 52);
        Label1.Name = "Label1";
        Label1.Size = new System.Drawing.Size(61, 13);
        Label1.TabIndex = 2;
        Label1.Text = "Contract ID";
        // 
        // ClientStaffConvert
        // 
        AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
        AutoScaleMode = AutoScaleMode.Font;
        ClientSize = new System.Drawing.Size(374, 313);
        Controls.Add(Label1);
        Controls.Add(TextBox1);
        Controls.Add(Button1);
        Name = "ClientStaffConvert";
        Text = "ClientStaffConvert";
        ResumeLayout(false);
        PerformLayout();
    }

    internal virtual Button Button1
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _Button1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        set
        {
            EventHandler val = new EventHandler(Button1_Click);
            if (_Button1 is not null)
            {
                _Button1.Click -= val;
            }

            _Button1 = value;
            if (_Button1 is not null)
            {
                _Button1.Click += val;
            }
        }
    }

    internal virtual TextBox TextBox1
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _TextBox1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        set
        {
            _TextBox1 = value;
        }
    }

    internal virtual Label Label1
    {
        [System.Diagnostics.DebuggerNonUserCode()]
        get
        {
            return _Label1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        [System.Diagnostics.DebuggerNonUserCode()]
        set
        {
            _Label1 = value;
        }
    }
}
