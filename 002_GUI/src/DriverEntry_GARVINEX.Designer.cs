using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using GUI.My;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class DriverEntry_GARVINEX : UserControl
    {
        // UserControl1 overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer

        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var DataGridViewCellStyle1 = new DataGridViewCellStyle();
            var DataGridViewCellStyle2 = new DataGridViewCellStyle();
            GroupBox1 = new GroupBox();
            lstProfiles = new CheckedListBox();
            GroupBox2 = new GroupBox();
            gvHistory = new DataGridView();
            colId = new DataGridViewTextBoxColumn();
            Column1 = new DataGridViewTextBoxColumn();
            Column2 = new DataGridViewTextBoxColumn();
            Column3 = new DataGridViewCheckBoxColumn();
            Column4 = new DataGridViewTextBoxColumn();
            Column5 = new DataGridViewCheckBoxColumn();
            Column6 = new DataGridViewCheckBoxColumn();
            Column7 = new DataGridViewCheckBoxColumn();
            Column8 = new DataGridViewTextBoxColumn();
            Column9 = new DataGridViewTextBoxColumn();
            Column10 = new DataGridViewTextBoxColumn();
            Column11 = new DataGridViewTextBoxColumn();
            Column12 = new DataGridViewTextBoxColumn();
            Column13 = new DataGridViewTextBoxColumn();
            chkFollowUpTestingPlan = new CheckBox();
            btnEditFollowUp = new Button();
            GroupBox1.SuspendLayout();
            GroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)gvHistory).BeginInit();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            GroupBox1.Controls.Add(lstProfiles);
            GroupBox1.Location = new Point(3, 47);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(281, 328);
            GroupBox1.TabIndex = 0;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Profiles";
            // 
            // lstProfiles
            // 
            lstProfiles.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lstProfiles.FormattingEnabled = true;
            lstProfiles.IntegralHeight = false;
            lstProfiles.Location = new Point(6, 19);
            lstProfiles.Name = "lstProfiles";
            lstProfiles.Size = new Size(269, 303);
            lstProfiles.TabIndex = 0;
            // 
            // GroupBox2
            // 
            GroupBox2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            GroupBox2.Controls.Add(gvHistory);
            GroupBox2.Location = new Point(290, 47);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new Size(405, 328);
            GroupBox2.TabIndex = 1;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Drug/Alcohol Test History";
            // 
            // gvHistory
            // 
            gvHistory.AllowUserToAddRows = false;
            gvHistory.AllowUserToDeleteRows = false;
            gvHistory.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvHistory.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvHistory.Columns.AddRange(new DataGridViewColumn[] { colId, Column1, Column2, Column3, Column4, Column5, Column6, Column7, Column8, Column9, Column10, Column11, Column12, Column13 });
            gvHistory.Location = new Point(6, 19);
            gvHistory.Name = "gvHistory";
            gvHistory.ReadOnly = true;
            gvHistory.Size = new Size(393, 303);
            gvHistory.TabIndex = 0;
            // 
            // colId
            // 
            colId.HeaderText = "ID";
            colId.Name = "colId";
            colId.ReadOnly = true;
            // 
            // Column1
            // 
            DataGridViewCellStyle1.Format = "d";
            DataGridViewCellStyle1.NullValue = null;
            Column1.DefaultCellStyle = DataGridViewCellStyle1;
            Column1.HeaderText = "Collection Date";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // Column2
            // 
            Column2.HeaderText = "Test Type";
            Column2.Name = "Column2";
            Column2.ReadOnly = true;
            // 
            // Column3
            // 
            Column3.HeaderText = "Billable";
            Column3.Name = "Column3";
            Column3.ReadOnly = true;
            Column3.Resizable = DataGridViewTriState.True;
            Column3.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // Column4
            // 
            Column4.HeaderText = "Status";
            Column4.Name = "Column4";
            Column4.ReadOnly = true;
            // 
            // Column5
            // 
            Column5.HeaderText = "Completed";
            Column5.Name = "Column5";
            Column5.ReadOnly = true;
            Column5.Resizable = DataGridViewTriState.True;
            Column5.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // Column6
            // 
            Column6.HeaderText = "CCF";
            Column6.Name = "Column6";
            Column6.ReadOnly = true;
            Column6.Resizable = DataGridViewTriState.True;
            Column6.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // Column7
            // 
            Column7.HeaderText = "DPQ";
            Column7.Name = "Column7";
            Column7.ReadOnly = true;
            Column7.Resizable = DataGridViewTriState.True;
            Column7.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // Column8
            // 
            Column8.HeaderText = "Test Results";
            Column8.Name = "Column8";
            Column8.ReadOnly = true;
            // 
            // Column9
            // 
            DataGridViewCellStyle2.Format = "d";
            Column9.DefaultCellStyle = DataGridViewCellStyle2;
            Column9.HeaderText = "Due Date";
            Column9.Name = "Column9";
            Column9.ReadOnly = true;
            // 
            // Column10
            // 
            Column10.HeaderText = "Invoice";
            Column10.Name = "Column10";
            Column10.ReadOnly = true;
            // 
            // Column11
            // 
            Column11.HeaderText = "Notes";
            Column11.Name = "Column11";
            Column11.ReadOnly = true;
            // 
            // Column12
            // 
            Column12.HeaderText = "Entered";
            Column12.Name = "Column12";
            Column12.ReadOnly = true;
            // 
            // Column13
            // 
            Column13.HeaderText = "Edited";
            Column13.Name = "Column13";
            Column13.ReadOnly = true;
            // 
            // chkFollowUpTestingPlan
            // 
            chkFollowUpTestingPlan.AutoSize = true;
            chkFollowUpTestingPlan.Location = new Point(13, 12);
            chkFollowUpTestingPlan.Name = "chkFollowUpTestingPlan";
            chkFollowUpTestingPlan.Size = new Size(205, 17);
            chkFollowUpTestingPlan.TabIndex = 2;
            chkFollowUpTestingPlan.Text = "Enrolled in Follow-Up Testing Program";
            chkFollowUpTestingPlan.UseVisualStyleBackColor = true;
            // 
            // btnEditFollowUp
            // 
            btnEditFollowUp.Location = new Point(290, 5);
            btnEditFollowUp.Name = "btnEditFollowUp";
            btnEditFollowUp.Size = new Size(126, 29);
            btnEditFollowUp.TabIndex = 3;
            btnEditFollowUp.Text = "Follow Up Testing";
            btnEditFollowUp.UseVisualStyleBackColor = true;
            // 
            // DriverEntry_GARVINEX
            // 
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(btnEditFollowUp);
            Controls.Add(chkFollowUpTestingPlan);
            Controls.Add(GroupBox2);
            Controls.Add(GroupBox1);
            Name = "DriverEntry_GARVINEX";
            Size = new Size(698, 378);
            GroupBox1.ResumeLayout(false);
            GroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)gvHistory).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal GroupBox GroupBox1;
        internal CheckedListBox lstProfiles;
        internal GroupBox GroupBox2;

        internal DataGridView _gvHistory;

        internal DataGridView gvHistory
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _gvHistory;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var CellDoubleClickEventHandler = new DataGridViewCellEventHandler(gvHistory_CellDoubleClick);
                var CellContentClickEventHandler = new DataGridViewCellEventHandler(gvHistory_CellContentClick);
                if (_gvHistory is object)
                {
                    _gvHistory.CellDoubleClick -= CellDoubleClickEventHandler;
                    _gvHistory.CellContentClick -= CellContentClickEventHandler;
                }

                _gvHistory = value;
                if (_gvHistory is object)
                {
                    _gvHistory.CellDoubleClick += CellDoubleClickEventHandler;
                    _gvHistory.CellContentClick += CellContentClickEventHandler;
                }
            }
        }

        internal DataGridViewTextBoxColumn colId;
        internal DataGridViewTextBoxColumn Column1;
        internal DataGridViewTextBoxColumn Column2;
        internal DataGridViewCheckBoxColumn Column3;
        internal DataGridViewTextBoxColumn Column4;
        internal DataGridViewCheckBoxColumn Column5;
        internal DataGridViewCheckBoxColumn Column6;
        internal DataGridViewCheckBoxColumn Column7;
        internal DataGridViewTextBoxColumn Column8;
        internal DataGridViewTextBoxColumn Column9;
        internal DataGridViewTextBoxColumn Column10;
        internal DataGridViewTextBoxColumn Column11;
        internal DataGridViewTextBoxColumn Column12;
        internal DataGridViewTextBoxColumn Column13;

        internal CheckBox _chkFollowUpTestingPlan;

        internal CheckBox chkFollowUpTestingPlan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _chkFollowUpTestingPlan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var CheckedChangedEventHandler = new EventHandler(chkFollowUpTestingPlan_CheckedChanged);
                if (_chkFollowUpTestingPlan is object)
                {
                    _chkFollowUpTestingPlan.CheckedChanged -= CheckedChangedEventHandler;
                }

                _chkFollowUpTestingPlan = value;
                if (_chkFollowUpTestingPlan is object)
                {
                    _chkFollowUpTestingPlan.CheckedChanged += CheckedChangedEventHandler;
                }
            }
        }

        internal Button _btnEditFollowUp;

        internal Button btnEditFollowUp
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnEditFollowUp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var ClickEventHandler = new EventHandler(btnEditFollowUp_Click);
                if (_btnEditFollowUp is object)
                {
                    _btnEditFollowUp.Click -= ClickEventHandler;
                }

                _btnEditFollowUp = value;
                if (_btnEditFollowUp is object)
                {
                    _btnEditFollowUp.Click += ClickEventHandler;
                }
            }
        }
    }
}
