using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
  [DesignerGenerated]
  public class ServiceContractEntry_ServiceItems_Old : UserControl
  {
    private IContainer components;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("GroupBox1")]
    private GroupBox _GroupBox1;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("grpClientChecklist")]
    private GroupBox _grpClientChecklist;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("Panel1")]
    private Panel _Panel1;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtAccidentRegister")]
    private TextBox _txtAccidentRegister;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtAccidentsEntered")]
    private TextBox _txtAccidentsEntered;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtClientTraining")]
    private TextBox _txtClientTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtCompanyPolicies")]
    private TextBox _txtCompanyPolicies;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtHazmatTraining")]
    private TextBox _txtHazmatTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtHazmatRegistration")]
    private TextBox _txtHazmatRegistration;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtSmsScores")]
    private TextBox _txtSmsScores;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtRoadsideInspections")]
    private TextBox _txtRoadsideInspections;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtDATraining")]
    private TextBox _txtDATraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtDAClinic")]
    private TextBox _txtDAClinic;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtDACCF")]
    private TextBox _txtDACCF;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtDAConsortium")]
    private TextBox _txtDAConsortium;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtVehicleFolders")]
    private TextBox _txtVehicleFolders;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtVehicles")]
    private TextBox _txtVehicles;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtDriverFolders")]
    private TextBox _txtDriverFolders;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtDriversEntered")]
    private TextBox _txtDriversEntered;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtFmcsa")]
    private TextBox _txtFmcsa;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtMCS90")]
    private TextBox _txtMCS90;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtMCS150")]
    private TextBox _txtMCS150;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtServiceItems")]
    private TextBox _txtServiceItems;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("txtSharefile")]
    private TextBox _txtSharefile;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtAccidentRegister")]
    private DateTimePicker _dtAccidentRegister;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtAccidents")]
    private DateTimePicker _dtAccidents;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtClientTraining")]
    private DateTimePicker _dtClientTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtCompanyPolicies")]
    private DateTimePicker _dtCompanyPolicies;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtHazmatTraining")]
    private DateTimePicker _dtHazmatTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtHazmatRegistration")]
    private DateTimePicker _dtHazmatRegistration;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtSmsScores")]
    private DateTimePicker _dtSmsScores;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtRoadsideInspections")]
    private DateTimePicker _dtRoadsideInspections;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtDAReasonableSuspicion")]
    private DateTimePicker _dtDAReasonableSuspicion;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtDAClinicRelationships")]
    private DateTimePicker _dtDAClinicRelationships;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtDACCF")]
    private DateTimePicker _dtDACCF;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtDAConsortium")]
    private DateTimePicker _dtDAConsortium;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtVehicleFolders")]
    private DateTimePicker _dtVehicleFolders;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtVehicles")]
    private DateTimePicker _dtVehicles;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtDriverFolders")]
    private DateTimePicker _dtDriverFolders;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtDrivers")]
    private DateTimePicker _dtDrivers;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtFmcsa")]
    private DateTimePicker _dtFmcsa;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtMcs90")]
    private DateTimePicker _dtMcs90;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtMcs150")]
    private DateTimePicker _dtMcs150;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtServiceItems")]
    private DateTimePicker _dtServiceItems;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("dtSharefile")]
    private DateTimePicker _dtSharefile;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkSharefile")]
    private CheckBox _chkSharefile;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkAccidentRegister")]
    private CheckBox _chkAccidentRegister;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkServiceItems")]
    private CheckBox _chkServiceItems;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkAccidents")]
    private CheckBox _chkAccidents;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkMcs150")]
    private CheckBox _chkMcs150;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkClientTraining")]
    private CheckBox _chkClientTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkMcs90")]
    private CheckBox _chkMcs90;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkCompanyPolicies")]
    private CheckBox _chkCompanyPolicies;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkFmcsa")]
    private CheckBox _chkFmcsa;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkHazmatTraining")]
    private CheckBox _chkHazmatTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkDriversEntered")]
    private CheckBox _chkDriversEntered;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkHazmatRegistration")]
    private CheckBox _chkHazmatRegistration;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkDriverFolders")]
    private CheckBox _chkDriverFolders;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkSmsScores")]
    private CheckBox _chkSmsScores;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkVehicles")]
    private CheckBox _chkVehicles;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkRoadsideInspections")]
    private CheckBox _chkRoadsideInspections;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkVehicleFolders")]
    private CheckBox _chkVehicleFolders;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkDAReasonableSuspicionTraining")]
    private CheckBox _chkDAReasonableSuspicionTraining;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkDAConsortium")]
    private CheckBox _chkDAConsortium;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkDAClinicRelationships")]
    private CheckBox _chkDAClinicRelationships;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("chkDACCFForms")]
    private CheckBox _chkDACCFForms;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("lstServiceItems")]
    private ServiceItemsList _lstServiceItems;

    [DebuggerBrowsable(DebuggerBrowsableState.Never)]
    [AccessedThroughProperty("btnSave")]
    private PermissionButton _btnSave;
    private Logic.ServiceContract _contract;

    public ServiceContractEntry_ServiceItems_Old() => this.InitializeComponent();

    [DebuggerNonUserCode]
    protected override void Dispose(bool disposing)
    {
      try
      {
        if (disposing && this.components != null)
          this.components.Dispose();
      }
      finally
      {
        base.Dispose(disposing);
      }
    }

    [DebuggerStepThrough]
    private void InitializeComponent()
    {
      this.GroupBox1 = new GroupBox();
      this.lstServiceItems = new ServiceItemsList();
      this.grpClientChecklist = new GroupBox();
      this.Panel1 = new Panel();
      this.btnSave = new PermissionButton();
      this.txtAccidentRegister = new TextBox();
      this.txtAccidentsEntered = new TextBox();
      this.txtClientTraining = new TextBox();
      this.txtCompanyPolicies = new TextBox();
      this.txtHazmatTraining = new TextBox();
      this.txtHazmatRegistration = new TextBox();
      this.txtSmsScores = new TextBox();
      this.txtRoadsideInspections = new TextBox();
      this.txtDATraining = new TextBox();
      this.txtDAClinic = new TextBox();
      this.txtDACCF = new TextBox();
      this.txtDAConsortium = new TextBox();
      this.txtVehicleFolders = new TextBox();
      this.txtVehicles = new TextBox();
      this.txtDriverFolders = new TextBox();
      this.txtDriversEntered = new TextBox();
      this.txtFmcsa = new TextBox();
      this.txtMCS90 = new TextBox();
      this.txtMCS150 = new TextBox();
      this.txtServiceItems = new TextBox();
      this.txtSharefile = new TextBox();
      this.dtAccidentRegister = new DateTimePicker();
      this.dtAccidents = new DateTimePicker();
      this.dtClientTraining = new DateTimePicker();
      this.dtCompanyPolicies = new DateTimePicker();
      this.dtHazmatTraining = new DateTimePicker();
      this.dtHazmatRegistration = new DateTimePicker();
      this.dtSmsScores = new DateTimePicker();
      this.dtRoadsideInspections = new DateTimePicker();
      this.dtDAReasonableSuspicion = new DateTimePicker();
      this.dtDAClinicRelationships = new DateTimePicker();
      this.dtDACCF = new DateTimePicker();
      this.dtDAConsortium = new DateTimePicker();
      this.dtVehicleFolders = new DateTimePicker();
      this.dtVehicles = new DateTimePicker();
      this.dtDriverFolders = new DateTimePicker();
      this.dtDrivers = new DateTimePicker();
      this.dtFmcsa = new DateTimePicker();
      this.dtMcs90 = new DateTimePicker();
      this.dtMcs150 = new DateTimePicker();
      this.dtServiceItems = new DateTimePicker();
      this.dtSharefile = new DateTimePicker();
      this.chkSharefile = new CheckBox();
      this.chkAccidentRegister = new CheckBox();
      this.chkServiceItems = new CheckBox();
      this.chkAccidents = new CheckBox();
      this.chkMcs150 = new CheckBox();
      this.chkClientTraining = new CheckBox();
      this.chkMcs90 = new CheckBox();
      this.chkCompanyPolicies = new CheckBox();
      this.chkFmcsa = new CheckBox();
      this.chkHazmatTraining = new CheckBox();
      this.chkDriversEntered = new CheckBox();
      this.chkHazmatRegistration = new CheckBox();
      this.chkDriverFolders = new CheckBox();
      this.chkSmsScores = new CheckBox();
      this.chkVehicles = new CheckBox();
      this.chkRoadsideInspections = new CheckBox();
      this.chkVehicleFolders = new CheckBox();
      this.chkDAReasonableSuspicionTraining = new CheckBox();
      this.chkDAConsortium = new CheckBox();
      this.chkDAClinicRelationships = new CheckBox();
      this.chkDACCFForms = new CheckBox();
      this.GroupBox1.SuspendLayout();
      this.grpClientChecklist.SuspendLayout();
      this.Panel1.SuspendLayout();
      this.SuspendLayout();
      // 
      // GroupBox1
      // 
      this.GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
      this.GroupBox1.Controls.Add((Control) this.lstServiceItems);
      this.GroupBox1.Location = new Point(3, 3);
      this.GroupBox1.Name = "GroupBox1";
      this.GroupBox1.Size = new Size(332, 569);
      this.GroupBox1.TabIndex = 1;
      this.GroupBox1.TabStop = false;
      this.GroupBox1.Text = "Contract Service Items";
      // 
      // lstServiceItems
      // 
      this.lstServiceItems.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
      this.lstServiceItems.Location = new Point(6, 19);
      this.lstServiceItems.Name = "lstServiceItems";
      this.lstServiceItems.Size = new Size(320, 544);
      this.lstServiceItems.TabIndex = 0;
      // 
      // grpClientChecklist
      // 
      this.grpClientChecklist.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
      this.grpClientChecklist.Controls.Add((Control) this.Panel1);
      this.grpClientChecklist.Location = new Point(341, 3);
      this.grpClientChecklist.Name = "grpClientChecklist";
      this.grpClientChecklist.Size = new Size(815, 569);
      this.grpClientChecklist.TabIndex = 2;
      this.grpClientChecklist.TabStop = false;
      this.grpClientChecklist.Text = "New Client Checklist";
      // 
      // Panel1
      // 
      this.Panel1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
      this.Panel1.AutoScroll = true;
      this.Panel1.Controls.Add((Control) this.btnSave);
      this.Panel1.Controls.Add((Control) this.txtAccidentRegister);
      this.Panel1.Controls.Add((Control) this.txtAccidentsEntered);
      this.Panel1.Controls.Add((Control) this.txtClientTraining);
      this.Panel1.Controls.Add((Control) this.txtCompanyPolicies);
      this.Panel1.Controls.Add((Control) this.txtHazmatTraining);
      this.Panel1.Controls.Add((Control) this.txtHazmatRegistration);
      this.Panel1.Controls.Add((Control) this.txtSmsScores);
      this.Panel1.Controls.Add((Control) this.txtRoadsideInspections);
      this.Panel1.Controls.Add((Control) this.txtDATraining);
      this.Panel1.Controls.Add((Control) this.txtDAClinic);
      this.Panel1.Controls.Add((Control) this.txtDACCF);
      this.Panel1.Controls.Add((Control) this.txtDAConsortium);
      this.Panel1.Controls.Add((Control) this.txtVehicleFolders);
      this.Panel1.Controls.Add((Control) this.txtVehicles);
      this.Panel1.Controls.Add((Control) this.txtDriverFolders);
      this.Panel1.Controls.Add((Control) this.txtDriversEntered);
      this.Panel1.Controls.Add((Control) this.txtFmcsa);
      this.Panel1.Controls.Add((Control) this.txtMCS90);
      this.Panel1.Controls.Add((Control) this.txtMCS150);
      this.Panel1.Controls.Add((Control) this.txtServiceItems);
      this.Panel1.Controls.Add((Control) this.txtSharefile);
      this.Panel1.Controls.Add((Control) this.dtAccidentRegister);
      this.Panel1.Controls.Add((Control) this.dtAccidents);
      this.Panel1.Controls.Add((Control) this.dtClientTraining);
      this.Panel1.Controls.Add((Control) this.dtCompanyPolicies);
      this.Panel1.Controls.Add((Control) this.dtHazmatTraining);
      this.Panel1.Controls.Add((Control) this.dtHazmatRegistration);
      this.Panel1.Controls.Add((Control) this.dtSmsScores);
      this.Panel1.Controls.Add((Control) this.dtRoadsideInspections);
      this.Panel1.Controls.Add((Control) this.dtDAReasonableSuspicion);
      this.Panel1.Controls.Add((Control) this.dtDAClinicRelationships);
      this.Panel1.Controls.Add((Control) this.dtDACCF);
      this.Panel1.Controls.Add((Control) this.dtDAConsortium);
      this.Panel1.Controls.Add((Control) this.dtVehicleFolders);
      this.Panel1.Controls.Add((Control) this.dtVehicles);
      this.Panel1.Controls.Add((Control) this.dtDriverFolders);
      this.Panel1.Controls.Add((Control) this.dtDrivers);
      this.Panel1.Controls.Add((Control) this.dtFmcsa);
      this.Panel1.Controls.Add((Control) this.dtMcs90);
      this.Panel1.Controls.Add((Control) this.dtMcs150);
      this.Panel1.Controls.Add((Control) this.dtServiceItems);
      this.Panel1.Controls.Add((Control) this.dtSharefile);
      this.Panel1.Controls.Add((Control) this.chkSharefile);
      this.Panel1.Controls.Add((Control) this.chkAccidentRegister);
      this.Panel1.Controls.Add((Control) this.chkServiceItems);
      this.Panel1.Controls.Add((Control) this.chkAccidents);
      this.Panel1.Controls.Add((Control) this.chkMcs150);
      this.Panel1.Controls.Add((Control) this.chkClientTraining);
      this.Panel1.Controls.Add((Control) this.chkMcs90);
      this.Panel1.Controls.Add((Control) this.chkCompanyPolicies);
      this.Panel1.Controls.Add((Control) this.chkFmcsa);
      this.Panel1.Controls.Add((Control) this.chkHazmatTraining);
      this.Panel1.Controls.Add((Control) this.chkDriversEntered);
      this.Panel1.Controls.Add((Control) this.chkHazmatRegistration);
      this.Panel1.Controls.Add((Control) this.chkDriverFolders);
      this.Panel1.Controls.Add((Control) this.chkSmsScores);
      this.Panel1.Controls.Add((Control) this.chkVehicles);
      this.Panel1.Controls.Add((Control) this.chkRoadsideInspections);
      this.Panel1.Controls.Add((Control) this.chkVehicleFolders);
      this.Panel1.Controls.Add((Control) this.chkDAReasonableSuspicionTraining);
      this.Panel1.Controls.Add((Control) this.chkDAConsortium);
      this.Panel1.Controls.Add((Control) this.chkDAClinicRelationships);
      this.Panel1.Controls.Add((Control) this.chkDACCFForms);
      this.Panel1.Location = new Point(6, 19);
      this.Panel1.Name = "Panel1";
      this.Panel1.Size = new Size(803, 544);
      this.Panel1.TabIndex = 21;
      // 
      // btnSave
      // 
      this.btnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
      this.btnSave.HasPermission = true;
      this.btnSave.Location = new Point(725, 5);
      this.btnSave.Name = "btnSave";
      this.btnSave.Size = new Size(75, 23);
      this.btnSave.TabIndex = 406;
      this.btnSave.Text = "Save";
      this.btnSave.UseVisualStyleBackColor = true;
      // 
      // txtAccidentRegister
      // 
      this.txtAccidentRegister.Enabled = false;
      this.txtAccidentRegister.Location = new Point(349, 523);
      this.txtAccidentRegister.Name = "txtAccidentRegister";
      this.txtAccidentRegister.Size = new Size(248, 20);
      this.txtAccidentRegister.TabIndex = 62;
      // 
      // txtAccidentsEntered
      // 
      this.txtAccidentsEntered.Enabled = false;
      this.txtAccidentsEntered.Location = new Point(349, 497);
      this.txtAccidentsEntered.Name = "txtAccidentsEntered";
      this.txtAccidentsEntered.Size = new Size(248, 20);
      this.txtAccidentsEntered.TabIndex = 61;
      // 
      // txtClientTraining
      // 
      this.txtClientTraining.Enabled = false;
      this.txtClientTraining.Location = new Point(349, 471);
      this.txtClientTraining.Name = "txtClientTraining";
      this.txtClientTraining.Size = new Size(248, 20);
      this.txtClientTraining.TabIndex = 60;
      // 
      // txtCompanyPolicies
      // 
      this.txtCompanyPolicies.Enabled = false;
      this.txtCompanyPolicies.Location = new Point(349, 445);
      this.txtCompanyPolicies.Name = "txtCompanyPolicies";
      this.txtCompanyPolicies.Size = new Size(248, 20);
      this.txtCompanyPolicies.TabIndex = 59;
      // 
      // txtHazmatTraining
      // 
      this.txtHazmatTraining.Enabled = false;
      this.txtHazmatTraining.Location = new Point(349, 419);
      this.txtHazmatTraining.Name = "txtHazmatTraining";
      this.txtHazmatTraining.Size = new Size(248, 20);
      this.txtHazmatTraining.TabIndex = 58;
      // 
      // txtHazmatRegistration
      // 
      this.txtHazmatRegistration.Enabled = false;
      this.txtHazmatRegistration.Location = new Point(349, 393);
      this.txtHazmatRegistration.Name = "txtHazmatRegistration";
      this.txtHazmatRegistration.Size = new Size(248, 20);
      this.txtHazmatRegistration.TabIndex = 57;
      // 
      // txtSmsScores
      // 
      this.txtSmsScores.Enabled = false;
      this.txtSmsScores.Location = new Point(349, 367);
      this.txtSmsScores.Name = "txtSmsScores";
      this.txtSmsScores.Size = new Size(248, 20);
      this.txtSmsScores.TabIndex = 56;
      // 
      // txtRoadsideInspections
      // 
      this.txtRoadsideInspections.Enabled = false;
      this.txtRoadsideInspections.Location = new Point(349, 341);
      this.txtRoadsideInspections.Name = "txtRoadsideInspections";
      this.txtRoadsideInspections.Size = new Size(248, 20);
      this.txtRoadsideInspections.TabIndex = 55;
      // 
      // txtDATraining
      // 
      this.txtDATraining.Enabled = false;
      this.txtDATraining.Location = new Point(349, 315);
      this.txtDATraining.Name = "txtDATraining";
      this.txtDATraining.Size = new Size(248, 20);
      this.txtDATraining.TabIndex = 54;
      // 
      // txtDAClinic
      // 
      this.txtDAClinic.Enabled = false;
      this.txtDAClinic.Location = new Point(349, 289);
      this.txtDAClinic.Name = "txtDAClinic";
      this.txtDAClinic.Size = new Size(248, 20);
      this.txtDAClinic.TabIndex = 53;
      // 
      // txtDACCF
      // 
      this.txtDACCF.Enabled = false;
      this.txtDACCF.Location = new Point(349, 263);
      this.txtDACCF.Name = "txtDACCF";
      this.txtDACCF.Size = new Size(248, 20);
      this.txtDACCF.TabIndex = 52;
      // 
      // txtDAConsortium
      // 
      this.txtDAConsortium.Enabled = false;
      this.txtDAConsortium.Location = new Point(349, 237);
      this.txtDAConsortium.Name = "txtDAConsortium";
      this.txtDAConsortium.Size = new Size(248, 20);
      this.txtDAConsortium.TabIndex = 51;
      // 
      // txtVehicleFolders
      // 
      this.txtVehicleFolders.Enabled = false;
      this.txtVehicleFolders.Location = new Point(349, 211);
      this.txtVehicleFolders.Name = "txtVehicleFolders";
      this.txtVehicleFolders.Size = new Size(248, 20);
      this.txtVehicleFolders.TabIndex = 50;
      // 
      // txtVehicles
      // 
      this.txtVehicles.Enabled = false;
      this.txtVehicles.Location = new Point(349, 185);
      this.txtVehicles.Name = "txtVehicles";
      this.txtVehicles.Size = new Size(248, 20);
      this.txtVehicles.TabIndex = 49;
      // 
      // txtDriverFolders
      // 
      this.txtDriverFolders.Enabled = false;
      this.txtDriverFolders.Location = new Point(349, 159);
      this.txtDriverFolders.Name = "txtDriverFolders";
      this.txtDriverFolders.Size = new Size(248, 20);
      this.txtDriverFolders.TabIndex = 48;
      // 
      // txtDriversEntered
      // 
      this.txtDriversEntered.Enabled = false;
      this.txtDriversEntered.Location = new Point(349, 133);
      this.txtDriversEntered.Name = "txtDriversEntered";
      this.txtDriversEntered.Size = new Size(248, 20);
      this.txtDriversEntered.TabIndex = 47;
      // 
      // txtFmcsa
      // 
      this.txtFmcsa.Enabled = false;
      this.txtFmcsa.Location = new Point(349, 107);
      this.txtFmcsa.Name = "txtFmcsa";
      this.txtFmcsa.Size = new Size(248, 20);
      this.txtFmcsa.TabIndex = 46;
      // 
      // txtMCS90
      // 
      this.txtMCS90.Enabled = false;
      this.txtMCS90.Location = new Point(349, 81);
      this.txtMCS90.Name = "txtMCS90";
      this.txtMCS90.Size = new Size(248, 20);
      this.txtMCS90.TabIndex = 45;
      // 
      // txtMCS150
      // 
      this.txtMCS150.Enabled = false;
      this.txtMCS150.Location = new Point(349, 55);
      this.txtMCS150.Name = "txtMCS150";
      this.txtMCS150.Size = new Size(248, 20);
      this.txtMCS150.TabIndex = 44;
      // 
      // txtServiceItems
      // 
      this.txtServiceItems.Enabled = false;
      this.txtServiceItems.Location = new Point(349, 29);
      this.txtServiceItems.Name = "txtServiceItems";
      this.txtServiceItems.Size = new Size(248, 20);
      this.txtServiceItems.TabIndex = 43;
      // 
      // txtSharefile
      // 
      this.txtSharefile.Enabled = false;
      this.txtSharefile.Location = new Point(349, 3);
      this.txtSharefile.Name = "txtSharefile";
      this.txtSharefile.Size = new Size(248, 20);
      this.txtSharefile.TabIndex = 42;
      // 
      // dtAccidentRegister
      // 
      this.dtAccidentRegister.Format = DateTimePickerFormat.Short;
      this.dtAccidentRegister.Location = new Point(243, 523);
      this.dtAccidentRegister.Name = "dtAccidentRegister";
      this.dtAccidentRegister.Size = new Size(100, 20);
      this.dtAccidentRegister.TabIndex = 41;
      // 
      // dtAccidents
      // 
      this.dtAccidents.Format = DateTimePickerFormat.Short;
      this.dtAccidents.Location = new Point(243, 497);
      this.dtAccidents.Name = "dtAccidents";
      this.dtAccidents.Size = new Size(100, 20);
      this.dtAccidents.TabIndex = 39;
      // 
      // dtClientTraining
      // 
      this.dtClientTraining.Format = DateTimePickerFormat.Short;
      this.dtClientTraining.Location = new Point(243, 471);
      this.dtClientTraining.Name = "dtClientTraining";
      this.dtClientTraining.Size = new Size(100, 20);
      this.dtClientTraining.TabIndex = 37;
      // 
      // dtCompanyPolicies
      // 
      this.dtCompanyPolicies.Format = DateTimePickerFormat.Short;
      this.dtCompanyPolicies.Location = new Point(243, 445);
      this.dtCompanyPolicies.Name = "dtCompanyPolicies";
      this.dtCompanyPolicies.Size = new Size(100, 20);
      this.dtCompanyPolicies.TabIndex = 35;
      // 
      // dtHazmatTraining
      // 
      this.dtHazmatTraining.Format = DateTimePickerFormat.Short;
      this.dtHazmatTraining.Location = new Point(243, 419);
      this.dtHazmatTraining.Name = "dtHazmatTraining";
      this.dtHazmatTraining.Size = new Size(100, 20);
      this.dtHazmatTraining.TabIndex = 33;
      // 
      // dtHazmatRegistration
      // 
      this.dtHazmatRegistration.Format = DateTimePickerFormat.Short;
      this.dtHazmatRegistration.Location = new Point(243, 393);
      this.dtHazmatRegistration.Name = "dtHazmatRegistration";
      this.dtHazmatRegistration.Size = new Size(100, 20);
      this.dtHazmatRegistration.TabIndex = 31;
      // 
      // dtSmsScores
      // 
      this.dtSmsScores.Format = DateTimePickerFormat.Short;
      this.dtSmsScores.Location = new Point(243, 367);
      this.dtSmsScores.Name = "dtSmsScores";
      this.dtSmsScores.Size = new Size(100, 20);
      this.dtSmsScores.TabIndex = 29;
      // 
      // dtRoadsideInspections
      // 
      this.dtRoadsideInspections.Format = DateTimePickerFormat.Short;
      this.dtRoadsideInspections.Location = new Point(243, 341);
      this.dtRoadsideInspections.Name = "dtRoadsideInspections";
      this.dtRoadsideInspections.Size = new Size(100, 20);
      this.dtRoadsideInspections.TabIndex = 27;
      // 
      // dtDAReasonableSuspicion
      // 
      this.dtDAReasonableSuspicion.Format = DateTimePickerFormat.Short;
      this.dtDAReasonableSuspicion.Location = new Point(243, 315);
      this.dtDAReasonableSuspicion.Name = "dtDAReasonableSuspicion";
      this.dtDAReasonableSuspicion.Size = new Size(100, 20);
      this.dtDAReasonableSuspicion.TabIndex = 25;
      // 
      // dtDAClinicRelationships
      // 
      this.dtDAClinicRelationships.Format = DateTimePickerFormat.Short;
      this.dtDAClinicRelationships.Location = new Point(243, 289);
      this.dtDAClinicRelationships.Name = "dtDAClinicRelationships";
      this.dtDAClinicRelationships.Size = new Size(100, 20);
      this.dtDAClinicRelationships.TabIndex = 23;
      // 
      // dtDACCF
      // 
      this.dtDACCF.Format = DateTimePickerFormat.Short;
      this.dtDACCF.Location = new Point(243, 263);
      this.dtDACCF.Name = "dtDACCF";
      this.dtDACCF.Size = new Size(100, 20);
      this.dtDACCF.TabIndex = 21;
      // 
      // dtDAConsortium
      // 
      this.dtDAConsortium.Format = DateTimePickerFormat.Short;
      this.dtDAConsortium.Location = new Point(243, 237);
      this.dtDAConsortium.Name = "dtDAConsortium";
      this.dtDAConsortium.Size = new Size(100, 20);
      this.dtDAConsortium.TabIndex = 19;
      // 
      // dtVehicleFolders
      // 
      this.dtVehicleFolders.Format = DateTimePickerFormat.Short;
      this.dtVehicleFolders.Location = new Point(243, 211);
      this.dtVehicleFolders.Name = "dtVehicleFolders";
      this.dtVehicleFolders.Size = new Size(100, 20);
      this.dtVehicleFolders.TabIndex = 17;
      // 
      // dtVehicles
      // 
      this.dtVehicles.Format = DateTimePickerFormat.Short;
      this.dtVehicles.Location = new Point(243, 185);
      this.dtVehicles.Name = "dtVehicles";
      this.dtVehicles.Size = new Size(100, 20);
      this.dtVehicles.TabIndex = 15;
      // 
      // dtDriverFolders
      // 
      this.dtDriverFolders.Format = DateTimePickerFormat.Short;
      this.dtDriverFolders.Location = new Point(243, 159);
      this.dtDriverFolders.Name = "dtDriverFolders";
      this.dtDriverFolders.Size = new Size(100, 20);
      this.dtDriverFolders.TabIndex = 13;
      // 
      // dtDrivers
      // 
      this.dtDrivers.Format = DateTimePickerFormat.Short;
      this.dtDrivers.Location = new Point(243, 133);
      this.dtDrivers.Name = "dtDrivers";
      this.dtDrivers.Size = new Size(100, 20);
      this.dtDrivers.TabIndex = 11;
      // 
      // dtFmcsa
      // 
      this.dtFmcsa.Format = DateTimePickerFormat.Short;
      this.dtFmcsa.Location = new Point(243, 107);
      this.dtFmcsa.Name = "dtFmcsa";
      this.dtFmcsa.Size = new Size(100, 20);
      this.dtFmcsa.TabIndex = 9;
      // 
      // dtMcs90
      // 
      this.dtMcs90.Format = DateTimePickerFormat.Short;
      this.dtMcs90.Location = new Point(243, 81);
      this.dtMcs90.Name = "dtMcs90";
      this.dtMcs90.Size = new Size(100, 20);
      this.dtMcs90.TabIndex = 7;
      // 
      // dtMcs150
      // 
      this.dtMcs150.Format = DateTimePickerFormat.Short;
      this.dtMcs150.Location = new Point(243, 55);
      this.dtMcs150.Name = "dtMcs150";
      this.dtMcs150.Size = new Size(100, 20);
      this.dtMcs150.TabIndex = 5;
      // 
      // dtServiceItems
      // 
      this.dtServiceItems.Format = DateTimePickerFormat.Short;
      this.dtServiceItems.Location = new Point(243, 29);
      this.dtServiceItems.Name = "dtServiceItems";
      this.dtServiceItems.Size = new Size(100, 20);
      this.dtServiceItems.TabIndex = 3;
      // 
      // dtSharefile
      // 
      this.dtSharefile.Format = DateTimePickerFormat.Short;
      this.dtSharefile.Location = new Point(243, 3);
      this.dtSharefile.Name = "dtSharefile";
      this.dtSharefile.Size = new Size(100, 20);
      this.dtSharefile.TabIndex = 1;
      // 
      // chkSharefile
      // 
      this.chkSharefile.AutoSize = true;
      this.chkSharefile.CheckAlign = ContentAlignment.MiddleRight;
      this.chkSharefile.Location = new Point(87, 5);
      this.chkSharefile.Name = "chkSharefile";
      this.chkSharefile.Size = new Size(150, 17);
      this.chkSharefile.TabIndex = 0;
      this.chkSharefile.Text = "Sharefile Account Created";
      this.chkSharefile.UseVisualStyleBackColor = true;
      // 
      // chkAccidentRegister
      // 
      this.chkAccidentRegister.AutoSize = true;
      this.chkAccidentRegister.CheckAlign = ContentAlignment.MiddleRight;
      this.chkAccidentRegister.Location = new Point(87, 525);
      this.chkAccidentRegister.Name = "chkAccidentRegister";
      this.chkAccidentRegister.Size = new Size(150, 17);
      this.chkAccidentRegister.TabIndex = 40;
      this.chkAccidentRegister.Text = "Accident Register Created";
      this.chkAccidentRegister.UseVisualStyleBackColor = true;
      // 
      // chkServiceItems
      // 
      this.chkServiceItems.AutoSize = true;
      this.chkServiceItems.CheckAlign = ContentAlignment.MiddleRight;
      this.chkServiceItems.Location = new Point(101, 31);
      this.chkServiceItems.Name = "chkServiceItems";
      this.chkServiceItems.Size = new Size(136, 17);
      this.chkServiceItems.TabIndex = 2;
      this.chkServiceItems.Text = "Service Items Checked";
      this.chkServiceItems.UseVisualStyleBackColor = true;
      // 
      // chkAccidents
      // 
      this.chkAccidents.AutoSize = true;
      this.chkAccidents.CheckAlign = ContentAlignment.MiddleRight;
      this.chkAccidents.Location = new Point(124, 499);
      this.chkAccidents.Name = "chkAccidents";
      this.chkAccidents.Size = new Size(113, 17);
      this.chkAccidents.TabIndex = 38;
      this.chkAccidents.Text = "Accidents Entered";
      this.chkAccidents.UseVisualStyleBackColor = true;
      // 
      // chkMcs150
      // 
      this.chkMcs150.AutoSize = true;
      this.chkMcs150.CheckAlign = ContentAlignment.MiddleRight;
      this.chkMcs150.Location = new Point(131, 57);
      this.chkMcs150.Name = "chkMcs150";
      this.chkMcs150.Size = new Size(106, 17);
      this.chkMcs150.TabIndex = 4;
      this.chkMcs150.Text = "MCS-150 On File";
      this.chkMcs150.UseVisualStyleBackColor = true;
      // 
      // chkClientTraining
      // 
      this.chkClientTraining.AutoSize = true;
      this.chkClientTraining.CheckAlign = ContentAlignment.MiddleRight;
      this.chkClientTraining.Location = new Point(25, 473);
      this.chkClientTraining.Name = "chkClientTraining";
      this.chkClientTraining.Size = new Size(212, 17);
      this.chkClientTraining.TabIndex = 36;
      this.chkClientTraining.Text = "Client Training Scheduled (if applicable)";
      this.chkClientTraining.UseVisualStyleBackColor = true;
      // 
      // chkMcs90
      // 
      this.chkMcs90.AutoSize = true;
      this.chkMcs90.CheckAlign = ContentAlignment.MiddleRight;
      this.chkMcs90.Location = new Point(13, 83);
      this.chkMcs90.Name = "chkMcs90";
      this.chkMcs90.Size = new Size(224, 17);
      this.chkMcs90.TabIndex = 6;
      this.chkMcs90.Text = "MCS-90 or Certificate of Insurance On File";
      this.chkMcs90.UseVisualStyleBackColor = true;
      // 
      // chkCompanyPolicies
      // 
      this.chkCompanyPolicies.AutoSize = true;
      this.chkCompanyPolicies.CheckAlign = ContentAlignment.MiddleRight;
      this.chkCompanyPolicies.Location = new Point(75, 447);
      this.chkCompanyPolicies.Name = "chkCompanyPolicies";
      this.chkCompanyPolicies.Size = new Size(162, 17);
      this.chkCompanyPolicies.TabIndex = 34;
      this.chkCompanyPolicies.Text = "Company Policies Generated";
      this.chkCompanyPolicies.UseVisualStyleBackColor = true;
      // 
      // chkFmcsa
      // 
      this.chkFmcsa.AutoSize = true;
      this.chkFmcsa.CheckAlign = ContentAlignment.MiddleRight;
      this.chkFmcsa.Location = new Point(3, 109);
      this.chkFmcsa.Name = "chkFmcsa";
      this.chkFmcsa.Size = new Size(234, 17);
      this.chkFmcsa.TabIndex = 8;
      this.chkFmcsa.Text = "USDOT PIN/FMCSA Portal Access Created";
      this.chkFmcsa.UseVisualStyleBackColor = true;
      // 
      // chkHazmatTraining
      // 
      this.chkHazmatTraining.AutoSize = true;
      this.chkHazmatTraining.CheckAlign = ContentAlignment.MiddleRight;
      this.chkHazmatTraining.Location = new Point(24, 421);
      this.chkHazmatTraining.Name = "chkHazmatTraining";
      this.chkHazmatTraining.Size = new Size(213, 17);
      this.chkHazmatTraining.TabIndex = 32;
      this.chkHazmatTraining.Text = "HAZMAT Training On File (if applicable)";
      this.chkHazmatTraining.UseVisualStyleBackColor = true;
      // 
      // chkDriversEntered
      // 
      this.chkDriversEntered.AutoSize = true;
      this.chkDriversEntered.CheckAlign = ContentAlignment.MiddleRight;
      this.chkDriversEntered.Location = new Point(138, 135);
      this.chkDriversEntered.Name = "chkDriversEntered";
      this.chkDriversEntered.Size = new Size(99, 17);
      this.chkDriversEntered.TabIndex = 10;
      this.chkDriversEntered.Text = "Drivers Entered";
      this.chkDriversEntered.UseVisualStyleBackColor = true;
      // 
      // chkHazmatRegistration
      // 
      this.chkHazmatRegistration.AutoSize = true;
      this.chkHazmatRegistration.CheckAlign = ContentAlignment.MiddleRight;
      this.chkHazmatRegistration.Location = new Point(42, 395);
      this.chkHazmatRegistration.Name = "chkHazmatRegistration";
      this.chkHazmatRegistration.Size = new Size(195, 17);
      this.chkHazmatRegistration.TabIndex = 30;
      this.chkHazmatRegistration.Text = "HAZMAT Registration (if applicable)";
      this.chkHazmatRegistration.UseVisualStyleBackColor = true;
      // 
      // chkDriverFolders
      // 
      this.chkDriverFolders.AutoSize = true;
      this.chkDriverFolders.CheckAlign = ContentAlignment.MiddleRight;
      this.chkDriverFolders.Location = new Point(106, 161);
      this.chkDriverFolders.Name = "chkDriverFolders";
      this.chkDriverFolders.Size = new Size(131, 17);
      this.chkDriverFolders.TabIndex = 12;
      this.chkDriverFolders.Text = "Driver Folders Created";
      this.chkDriverFolders.UseVisualStyleBackColor = true;
      // 
      // chkSmsScores
      // 
      this.chkSmsScores.AutoSize = true;
      this.chkSmsScores.CheckAlign = ContentAlignment.MiddleRight;
      this.chkSmsScores.Location = new Point(112, 369);
      this.chkSmsScores.Name = "chkSmsScores";
      this.chkSmsScores.Size = new Size(125, 17);
      this.chkSmsScores.TabIndex = 28;
      this.chkSmsScores.Text = "SMS Scores Entered";
      this.chkSmsScores.UseVisualStyleBackColor = true;
      // 
      // chkVehicles
      // 
      this.chkVehicles.AutoSize = true;
      this.chkVehicles.CheckAlign = ContentAlignment.MiddleRight;
      this.chkVehicles.Location = new Point(131, 187);
      this.chkVehicles.Name = "chkVehicles";
      this.chkVehicles.Size = new Size(106, 17);
      this.chkVehicles.TabIndex = 14;
      this.chkVehicles.Text = "Vehicles Entered";
      this.chkVehicles.UseVisualStyleBackColor = true;
      // 
      // chkRoadsideInspections
      // 
      this.chkRoadsideInspections.AutoSize = true;
      this.chkRoadsideInspections.CheckAlign = ContentAlignment.MiddleRight;
      this.chkRoadsideInspections.Location = new Point(69, 343);
      this.chkRoadsideInspections.Name = "chkRoadsideInspections";
      this.chkRoadsideInspections.Size = new Size(168, 17);
      this.chkRoadsideInspections.TabIndex = 26;
      this.chkRoadsideInspections.Text = "Roadside Inspections Entered";
      this.chkRoadsideInspections.UseVisualStyleBackColor = true;
      // 
      // chkVehicleFolders
      // 
      this.chkVehicleFolders.AutoSize = true;
      this.chkVehicleFolders.CheckAlign = ContentAlignment.MiddleRight;
      this.chkVehicleFolders.Location = new Point(99, 213);
      this.chkVehicleFolders.Name = "chkVehicleFolders";
      this.chkVehicleFolders.Size = new Size(138, 17);
      this.chkVehicleFolders.TabIndex = 16;
      this.chkVehicleFolders.Text = "Vehicle Folders Created";
      this.chkVehicleFolders.UseVisualStyleBackColor = true;
      // 
      // chkDAReasonableSuspicionTraining
      // 
      this.chkDAReasonableSuspicionTraining.AutoSize = true;
      this.chkDAReasonableSuspicionTraining.CheckAlign = ContentAlignment.MiddleRight;
      this.chkDAReasonableSuspicionTraining.Location = new Point(46, 317);
      this.chkDAReasonableSuspicionTraining.Name = "chkDAReasonableSuspicionTraining";
      this.chkDAReasonableSuspicionTraining.Size = new Size(191, 17);
      this.chkDAReasonableSuspicionTraining.TabIndex = 24;
      this.chkDAReasonableSuspicionTraining.Text = "DA Reasonable Suspicion Training";
      this.chkDAReasonableSuspicionTraining.UseVisualStyleBackColor = true;
      // 
      // chkDAConsortium
      // 
      this.chkDAConsortium.AutoSize = true;
      this.chkDAConsortium.CheckAlign = ContentAlignment.MiddleRight;
      this.chkDAConsortium.Location = new Point(110, 239);
      this.chkDAConsortium.Name = "chkDAConsortium";
      this.chkDAConsortium.Size = new Size(127, 17);
      this.chkDAConsortium.TabIndex = 18;
      this.chkDAConsortium.Text = "DA Consortium Setup";
      this.chkDAConsortium.UseVisualStyleBackColor = true;
      // 
      // chkDAClinicRelationships
      // 
      this.chkDAClinicRelationships.AutoSize = true;
      this.chkDAClinicRelationships.CheckAlign = ContentAlignment.MiddleRight;
      this.chkDAClinicRelationships.Location = new Point(45, 291);
      this.chkDAClinicRelationships.Name = "chkDAClinicRelationships";
      this.chkDAClinicRelationships.Size = new Size(192, 17);
      this.chkDAClinicRelationships.TabIndex = 22;
      this.chkDAClinicRelationships.Text = "DA Clinic Relationships Established";
      this.chkDAClinicRelationships.UseVisualStyleBackColor = true;
      // 
      // chkDACCFForms
      // 
      this.chkDACCFForms.AutoSize = true;
      this.chkDACCFForms.CheckAlign = ContentAlignment.MiddleRight;
      this.chkDACCFForms.Location = new Point(117, 265);
      this.chkDACCFForms.Name = "chkDACCFForms";
      this.chkDACCFForms.Size = new Size(120, 17);
      this.chkDACCFForms.TabIndex = 20;
      this.chkDACCFForms.Text = "DA CCF Forms Sent";
      this.chkDACCFForms.UseVisualStyleBackColor = true;
      // 
      // ServiceContractEntry_ServiceItems
      // 
      this.AutoScaleMode = AutoScaleMode.None;
      this.Controls.Add((Control) this.grpClientChecklist);
      this.Controls.Add((Control) this.GroupBox1);
      this.Name = "ServiceContractEntry_ServiceItems";
      this.Size = new Size(1159, 575);
      this.GroupBox1.ResumeLayout(false);
      this.grpClientChecklist.ResumeLayout(false);
      this.Panel1.ResumeLayout(false);
      this.Panel1.PerformLayout();
      this.ResumeLayout(false);
    }

    internal virtual GroupBox GroupBox1
    {
      get => this._GroupBox1;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._GroupBox1 = value;
    }

    internal virtual GroupBox grpClientChecklist
    {
      get => this._grpClientChecklist;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._grpClientChecklist = value;
    }

    internal virtual Panel Panel1
    {
      get => this._Panel1;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._Panel1 = value;
    }

    internal virtual TextBox txtAccidentRegister
    {
      get => this._txtAccidentRegister;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtAccidentRegister = value;
    }

    internal virtual TextBox txtAccidentsEntered
    {
      get => this._txtAccidentsEntered;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtAccidentsEntered = value;
    }

    internal virtual TextBox txtClientTraining
    {
      get => this._txtClientTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtClientTraining = value;
    }

    internal virtual TextBox txtCompanyPolicies
    {
      get => this._txtCompanyPolicies;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtCompanyPolicies = value;
    }

    internal virtual TextBox txtHazmatTraining
    {
      get => this._txtHazmatTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtHazmatTraining = value;
    }

    internal virtual TextBox txtHazmatRegistration
    {
      get => this._txtHazmatRegistration;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtHazmatRegistration = value;
    }

    internal virtual TextBox txtSmsScores
    {
      get => this._txtSmsScores;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtSmsScores = value;
    }

    internal virtual TextBox txtRoadsideInspections
    {
      get => this._txtRoadsideInspections;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtRoadsideInspections = value;
    }

    internal virtual TextBox txtDATraining
    {
      get => this._txtDATraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtDATraining = value;
    }

    internal virtual TextBox txtDAClinic
    {
      get => this._txtDAClinic;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtDAClinic = value;
    }

    internal virtual TextBox txtDACCF
    {
      get => this._txtDACCF;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtDACCF = value;
    }

    internal virtual TextBox txtDAConsortium
    {
      get => this._txtDAConsortium;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtDAConsortium = value;
    }

    internal virtual TextBox txtVehicleFolders
    {
      get => this._txtVehicleFolders;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtVehicleFolders = value;
    }

    internal virtual TextBox txtVehicles
    {
      get => this._txtVehicles;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtVehicles = value;
    }

    internal virtual TextBox txtDriverFolders
    {
      get => this._txtDriverFolders;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtDriverFolders = value;
    }

    internal virtual TextBox txtDriversEntered
    {
      get => this._txtDriversEntered;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtDriversEntered = value;
    }

    internal virtual TextBox txtFmcsa
    {
      get => this._txtFmcsa;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtFmcsa = value;
    }

    internal virtual TextBox txtMCS90
    {
      get => this._txtMCS90;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtMCS90 = value;
    }

    internal virtual TextBox txtMCS150
    {
      get => this._txtMCS150;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtMCS150 = value;
    }

    internal virtual TextBox txtServiceItems
    {
      get => this._txtServiceItems;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtServiceItems = value;
    }

    internal virtual TextBox txtSharefile
    {
      get => this._txtSharefile;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._txtSharefile = value;
    }

    internal virtual DateTimePicker dtAccidentRegister
    {
      get => this._dtAccidentRegister;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtAccidentRegister = value;
    }

    internal virtual DateTimePicker dtAccidents
    {
      get => this._dtAccidents;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtAccidents = value;
    }

    internal virtual DateTimePicker dtClientTraining
    {
      get => this._dtClientTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtClientTraining = value;
    }

    internal virtual DateTimePicker dtCompanyPolicies
    {
      get => this._dtCompanyPolicies;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtCompanyPolicies = value;
    }

    internal virtual DateTimePicker dtHazmatTraining
    {
      get => this._dtHazmatTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtHazmatTraining = value;
    }

    internal virtual DateTimePicker dtHazmatRegistration
    {
      get => this._dtHazmatRegistration;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtHazmatRegistration = value;
    }

    internal virtual DateTimePicker dtSmsScores
    {
      get => this._dtSmsScores;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtSmsScores = value;
    }

    internal virtual DateTimePicker dtRoadsideInspections
    {
      get => this._dtRoadsideInspections;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtRoadsideInspections = value;
    }

    internal virtual DateTimePicker dtDAReasonableSuspicion
    {
      get => this._dtDAReasonableSuspicion;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtDAReasonableSuspicion = value;
    }

    internal virtual DateTimePicker dtDAClinicRelationships
    {
      get => this._dtDAClinicRelationships;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtDAClinicRelationships = value;
    }

    internal virtual DateTimePicker dtDACCF
    {
      get => this._dtDACCF;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtDACCF = value;
    }

    internal virtual DateTimePicker dtDAConsortium
    {
      get => this._dtDAConsortium;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtDAConsortium = value;
    }

    internal virtual DateTimePicker dtVehicleFolders
    {
      get => this._dtVehicleFolders;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtVehicleFolders = value;
    }

    internal virtual DateTimePicker dtVehicles
    {
      get => this._dtVehicles;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtVehicles = value;
    }

    internal virtual DateTimePicker dtDriverFolders
    {
      get => this._dtDriverFolders;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtDriverFolders = value;
    }

    internal virtual DateTimePicker dtDrivers
    {
      get => this._dtDrivers;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtDrivers = value;
    }

    internal virtual DateTimePicker dtFmcsa
    {
      get => this._dtFmcsa;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtFmcsa = value;
    }

    internal virtual DateTimePicker dtMcs90
    {
      get => this._dtMcs90;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtMcs90 = value;
    }

    internal virtual DateTimePicker dtMcs150
    {
      get => this._dtMcs150;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtMcs150 = value;
    }

    internal virtual DateTimePicker dtServiceItems
    {
      get => this._dtServiceItems;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtServiceItems = value;
    }

    internal virtual DateTimePicker dtSharefile
    {
      get => this._dtSharefile;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._dtSharefile = value;
    }

    internal virtual CheckBox chkSharefile
    {
      get => this._chkSharefile;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkSharefile_CheckedChanged);
        if (this._chkSharefile != null)
          this._chkSharefile.CheckedChanged -= eventHandler;
        this._chkSharefile = value;
        if (this._chkSharefile == null)
          return;
        this._chkSharefile.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkAccidentRegister
    {
      get => this._chkAccidentRegister;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkAccidentRegister_CheckedChanged);
        if (this._chkAccidentRegister != null)
          this._chkAccidentRegister.CheckedChanged -= eventHandler;
        this._chkAccidentRegister = value;
        if (this._chkAccidentRegister == null)
          return;
        this._chkAccidentRegister.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkServiceItems
    {
      get => this._chkServiceItems;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkServiceItems_CheckedChanged);
        if (this._chkServiceItems != null)
          this._chkServiceItems.CheckedChanged -= eventHandler;
        this._chkServiceItems = value;
        if (this._chkServiceItems == null)
          return;
        this._chkServiceItems.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkAccidents
    {
      get => this._chkAccidents;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkAccidents_CheckedChanged);
        if (this._chkAccidents != null)
          this._chkAccidents.CheckedChanged -= eventHandler;
        this._chkAccidents = value;
        if (this._chkAccidents == null)
          return;
        this._chkAccidents.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkMcs150
    {
      get => this._chkMcs150;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkMcs150_CheckedChanged);
        if (this._chkMcs150 != null)
          this._chkMcs150.CheckedChanged -= eventHandler;
        this._chkMcs150 = value;
        if (this._chkMcs150 == null)
          return;
        this._chkMcs150.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkClientTraining
    {
      get => this._chkClientTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkClientTraining_CheckedChanged);
        if (this._chkClientTraining != null)
          this._chkClientTraining.CheckedChanged -= eventHandler;
        this._chkClientTraining = value;
        if (this._chkClientTraining == null)
          return;
        this._chkClientTraining.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkMcs90
    {
      get => this._chkMcs90;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkMcs90_CheckedChanged);
        if (this._chkMcs90 != null)
          this._chkMcs90.CheckedChanged -= eventHandler;
        this._chkMcs90 = value;
        if (this._chkMcs90 == null)
          return;
        this._chkMcs90.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkCompanyPolicies
    {
      get => this._chkCompanyPolicies;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkCompanyPolicies_CheckedChanged);
        if (this._chkCompanyPolicies != null)
          this._chkCompanyPolicies.CheckedChanged -= eventHandler;
        this._chkCompanyPolicies = value;
        if (this._chkCompanyPolicies == null)
          return;
        this._chkCompanyPolicies.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkFmcsa
    {
      get => this._chkFmcsa;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkFmcsa_CheckedChanged);
        if (this._chkFmcsa != null)
          this._chkFmcsa.CheckedChanged -= eventHandler;
        this._chkFmcsa = value;
        if (this._chkFmcsa == null)
          return;
        this._chkFmcsa.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkHazmatTraining
    {
      get => this._chkHazmatTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkHazmatTraining_CheckedChanged);
        if (this._chkHazmatTraining != null)
          this._chkHazmatTraining.CheckedChanged -= eventHandler;
        this._chkHazmatTraining = value;
        if (this._chkHazmatTraining == null)
          return;
        this._chkHazmatTraining.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkDriversEntered
    {
      get => this._chkDriversEntered;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkDriversEntered_CheckedChanged);
        if (this._chkDriversEntered != null)
          this._chkDriversEntered.CheckedChanged -= eventHandler;
        this._chkDriversEntered = value;
        if (this._chkDriversEntered == null)
          return;
        this._chkDriversEntered.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkHazmatRegistration
    {
      get => this._chkHazmatRegistration;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkHazmatRegistration_CheckedChanged);
        if (this._chkHazmatRegistration != null)
          this._chkHazmatRegistration.CheckedChanged -= eventHandler;
        this._chkHazmatRegistration = value;
        if (this._chkHazmatRegistration == null)
          return;
        this._chkHazmatRegistration.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkDriverFolders
    {
      get => this._chkDriverFolders;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkDriverFolders_CheckedChanged);
        if (this._chkDriverFolders != null)
          this._chkDriverFolders.CheckedChanged -= eventHandler;
        this._chkDriverFolders = value;
        if (this._chkDriverFolders == null)
          return;
        this._chkDriverFolders.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkSmsScores
    {
      get => this._chkSmsScores;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkSmsScores_CheckedChanged);
        if (this._chkSmsScores != null)
          this._chkSmsScores.CheckedChanged -= eventHandler;
        this._chkSmsScores = value;
        if (this._chkSmsScores == null)
          return;
        this._chkSmsScores.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkVehicles
    {
      get => this._chkVehicles;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkVehicles_CheckedChanged);
        if (this._chkVehicles != null)
          this._chkVehicles.CheckedChanged -= eventHandler;
        this._chkVehicles = value;
        if (this._chkVehicles == null)
          return;
        this._chkVehicles.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkRoadsideInspections
    {
      get => this._chkRoadsideInspections;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkRoadsideInspections_CheckedChanged);
        if (this._chkRoadsideInspections != null)
          this._chkRoadsideInspections.CheckedChanged -= eventHandler;
        this._chkRoadsideInspections = value;
        if (this._chkRoadsideInspections == null)
          return;
        this._chkRoadsideInspections.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkVehicleFolders
    {
      get => this._chkVehicleFolders;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkVehicleFolders_CheckedChanged);
        if (this._chkVehicleFolders != null)
          this._chkVehicleFolders.CheckedChanged -= eventHandler;
        this._chkVehicleFolders = value;
        if (this._chkVehicleFolders == null)
          return;
        this._chkVehicleFolders.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkDAReasonableSuspicionTraining
    {
      get => this._chkDAReasonableSuspicionTraining;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkDAReasonableSuspicionTraining_CheckedChanged);
        if (this._chkDAReasonableSuspicionTraining != null)
          this._chkDAReasonableSuspicionTraining.CheckedChanged -= eventHandler;
        this._chkDAReasonableSuspicionTraining = value;
        if (this._chkDAReasonableSuspicionTraining == null)
          return;
        this._chkDAReasonableSuspicionTraining.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkDAConsortium
    {
      get => this._chkDAConsortium;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkDAConsortium_CheckedChanged);
        if (this._chkDAConsortium != null)
          this._chkDAConsortium.CheckedChanged -= eventHandler;
        this._chkDAConsortium = value;
        if (this._chkDAConsortium == null)
          return;
        this._chkDAConsortium.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkDAClinicRelationships
    {
      get => this._chkDAClinicRelationships;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkDAClinicRelationships_CheckedChanged);
        if (this._chkDAClinicRelationships != null)
          this._chkDAClinicRelationships.CheckedChanged -= eventHandler;
        this._chkDAClinicRelationships = value;
        if (this._chkDAClinicRelationships == null)
          return;
        this._chkDAClinicRelationships.CheckedChanged += eventHandler;
      }
    }

    internal virtual CheckBox chkDACCFForms
    {
      get => this._chkDACCFForms;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.chkDACCFForms_CheckedChanged);
        if (this._chkDACCFForms != null)
          this._chkDACCFForms.CheckedChanged -= eventHandler;
        this._chkDACCFForms = value;
        if (this._chkDACCFForms == null)
          return;
        this._chkDACCFForms.CheckedChanged += eventHandler;
      }
    }

    internal virtual ServiceItemsList lstServiceItems
    {
      get => this._lstServiceItems;
      [MethodImpl(MethodImplOptions.Synchronized)] set => this._lstServiceItems = value;
    }

    internal virtual PermissionButton btnSave
    {
      get => this._btnSave;
      [MethodImpl(MethodImplOptions.Synchronized)] set
      {
        EventHandler eventHandler = new EventHandler(this.btnSave_Click_1);
        if (this._btnSave != null)
          this._btnSave.Click -= eventHandler;
        this._btnSave = value;
        if (this._btnSave == null)
          return;
        this._btnSave.Click += eventHandler;
      }
    }

    private void chkSharefile_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkSharefile.Checked)
        return;
      this.dtSharefile.Value = DateAndTime.Today;
    }

    private void chkServiceItems_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkServiceItems.Checked)
        return;
      this.dtServiceItems.Value = DateAndTime.Today;
    }

    private void chkMcs150_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkMcs150.Checked)
        return;
      this.dtMcs150.Value = DateAndTime.Today;
    }

    private void chkMcs90_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkMcs90.Checked)
        return;
      this.dtMcs90.Value = DateAndTime.Today;
    }

    private void chkFmcsa_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkFmcsa.Checked)
        return;
      this.dtFmcsa.Value = DateAndTime.Today;
    }

    private void chkDriversEntered_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkDriversEntered.Checked)
        return;
      this.dtDrivers.Value = DateAndTime.Today;
    }

    private void chkDriverFolders_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkDriverFolders.Checked)
        return;
      this.dtDriverFolders.Value = DateAndTime.Today;
    }

    private void chkVehicles_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkVehicles.Checked)
        return;
      this.dtVehicles.Value = DateAndTime.Today;
    }

    private void chkVehicleFolders_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkVehicleFolders.Checked)
        return;
      this.dtVehicleFolders.Value = DateAndTime.Today;
    }

    private void chkDAConsortium_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkDAConsortium.Checked)
        return;
      this.dtDAConsortium.Value = DateAndTime.Today;
    }

    private void chkDACCFForms_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkDACCFForms.Checked)
        return;
      this.dtDACCF.Value = DateAndTime.Today;
    }

    private void chkDAClinicRelationships_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkDAClinicRelationships.Checked)
        return;
      this.dtDAClinicRelationships.Value = DateAndTime.Today;
    }

    private void chkDAReasonableSuspicionTraining_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkDAReasonableSuspicionTraining.Checked)
        return;
      this.dtDAReasonableSuspicion.Value = DateAndTime.Today;
    }

    private void chkRoadsideInspections_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkRoadsideInspections.Checked)
        return;
      this.dtRoadsideInspections.Value = DateAndTime.Today;
    }

    private void chkSmsScores_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkSmsScores.Checked)
        return;
      this.dtSmsScores.Value = DateAndTime.Today;
    }

    private void chkHazmatRegistration_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkHazmatRegistration.Checked)
        return;
      this.dtHazmatRegistration.Value = DateAndTime.Today;
    }

    private void chkHazmatTraining_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkHazmatTraining.Checked)
        return;
      this.dtHazmatTraining.Value = DateAndTime.Today;
    }

    private void chkCompanyPolicies_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkCompanyPolicies.Checked)
        return;
      this.dtCompanyPolicies.Value = DateAndTime.Today;
    }

    private void chkClientTraining_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkClientTraining.Checked)
        return;
      this.dtClientTraining.Value = DateAndTime.Today;
    }

    private void chkAccidents_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkAccidents.Checked)
        return;
      this.dtAccidents.Value = DateAndTime.Today;
    }

    private void chkAccidentRegister_CheckedChanged(object sender, EventArgs e)
    {
      if (!this.chkAccidentRegister.Checked)
        return;
      this.dtAccidentRegister.Value = DateAndTime.Today;
    }

    public void GetUserEdits()
    {
      this._contract.serviceItems = Enumerable.ToList<Logic.ServiceContract.ServiceItemData>(Enumerable.Select<ServiceItemsList.ServiceItemData, Logic.ServiceContract.ServiceItemData>((IEnumerable<ServiceItemsList.ServiceItemData>) this.lstServiceItems.Items, (Func<ServiceItemsList.ServiceItemData, Logic.ServiceContract.ServiceItemData>) (item => new Logic.ServiceContract.ServiceItemData()
      {
        id = item.Id,
        EditedBy = item.EditedBy,
        EditedDate = Conversions.ToString(item.EditedDate),
        Checked = item.Checked
      })));
      Logic.NewClientSetupCheckList checklistNewClientSetup = this._contract.checklistNewClientSetup;
      string editStamp = Logic.User.current.username + " - " + Conversions.ToString(DateAndTime.Now);
      if (this.chkSharefile.Checked != checklistNewClientSetup.isSharefileAccountCreated || this.dtSharefile.Value.Unclip().CompareTo(checklistNewClientSetup.dateSharefileAccountCreated) != 0)
        checklistNewClientSetup.bySharefileAccountCreated = editStamp;
      if (this.chkServiceItems.Checked != checklistNewClientSetup.isServiceItemsChecked || this.dtServiceItems.Value.Unclip().CompareTo(checklistNewClientSetup.dateServiceItemsChecked) != 0)
        checklistNewClientSetup.byServiceItemsChecked = editStamp;
      if (this.chkMcs150.Checked != checklistNewClientSetup.isMCS150_OnFile || this.dtMcs150.Value.Unclip().CompareTo(checklistNewClientSetup.dateMCS150_OnFile) != 0)
        checklistNewClientSetup.byMCS150_OnFile = editStamp;
      if (this.chkMcs90.Checked != checklistNewClientSetup.isMCS90_OnFile || this.dtMcs90.Value.Unclip().CompareTo(checklistNewClientSetup.dateMCS90_OnFile) != 0)
        checklistNewClientSetup.byMCS90_OnFile = editStamp;
      if (this.chkFmcsa.Checked != checklistNewClientSetup.isFmcsaPortalAccess || this.dtFmcsa.Value.Unclip().CompareTo(checklistNewClientSetup.dateFmcsaPortalAccess) != 0)
        checklistNewClientSetup.byFmcsaPortalAccess = editStamp;
      if (this.chkDriversEntered.Checked != checklistNewClientSetup.isDriversEntered || this.dtDrivers.Value.Unclip().CompareTo(checklistNewClientSetup.dateDriversEntered) != 0)
        checklistNewClientSetup.byDriversEntered = editStamp;
      if (this.chkDriverFolders.Checked != checklistNewClientSetup.isDriverFoldersCreated || this.dtDriverFolders.Value.Unclip().CompareTo(checklistNewClientSetup.dateDriverFoldersCreated) != 0)
        checklistNewClientSetup.byDriverFoldersCreated = editStamp;
      if (this.chkVehicles.Checked != checklistNewClientSetup.isVehiclesEntered || this.dtVehicles.Value.Unclip().CompareTo(checklistNewClientSetup.dateVehiclesEntered) != 0)
        checklistNewClientSetup.byVehiclesEntered = editStamp;
      if (this.chkVehicleFolders.Checked != checklistNewClientSetup.isVehicleFoldersCreated || this.dtVehicleFolders.Value.Unclip().CompareTo(checklistNewClientSetup.dateVehicleFoldersCreated) != 0)
        checklistNewClientSetup.byVehicleFoldersCreated = editStamp;
      if (this.chkDAConsortium.Checked != checklistNewClientSetup.isDAConsortiumSetup || this.dtDAConsortium.Value.Unclip().CompareTo(checklistNewClientSetup.dateDAConsortiumSetup) != 0)
        checklistNewClientSetup.byDAConsortiumSetup = editStamp;
      if (this.chkDACCFForms.Checked != checklistNewClientSetup.isDACCFFormsSent || this.dtDACCF.Value.Unclip().CompareTo(checklistNewClientSetup.dateDACCFFormsSent) != 0)
        checklistNewClientSetup.byDACCFFormsSent = editStamp;
      if (this.chkDAClinicRelationships.Checked != checklistNewClientSetup.isDAClinicRelationshipsEstablished || this.dtDAClinicRelationships.Value.Unclip().CompareTo(checklistNewClientSetup.dateDAClinicRelationshipsEstablished) != 0)
        checklistNewClientSetup.byDAClinicRelationshipsEstablished = editStamp;
      if (this.chkDAReasonableSuspicionTraining.Checked != checklistNewClientSetup.isDAReasonableSuspicionTraining || this.dtDAReasonableSuspicion.Value.Unclip().CompareTo(checklistNewClientSetup.dateDAReasonableSuspicionTraining) != 0)
        checklistNewClientSetup.byDAReasonableSuspicionTraining = editStamp;
      if (this.chkRoadsideInspections.Checked != checklistNewClientSetup.isRoadsideInspectionsEntered || this.dtRoadsideInspections.Value.Unclip().CompareTo(checklistNewClientSetup.dateRoadsideInspectionsEntered) != 0)
        checklistNewClientSetup.byRoadsideInspectionsEntered = editStamp;
      if (this.chkSmsScores.Checked != checklistNewClientSetup.isSmsScoresEntered || this.dtSmsScores.Value.Unclip().CompareTo(checklistNewClientSetup.dateSmsScoresEntered) != 0)
        checklistNewClientSetup.bySmsScoresEntered = editStamp;
      if (this.chkHazmatRegistration.Checked != checklistNewClientSetup.isHazmatRegistration || this.dtHazmatRegistration.Value.Unclip().CompareTo(checklistNewClientSetup.dateHazmatRegistration) != 0)
        checklistNewClientSetup.byHazmatRegistration = editStamp;
      if (this.chkHazmatTraining.Checked != checklistNewClientSetup.isHazmatTrainingOnFile || this.dtHazmatTraining.Value.Unclip().CompareTo(checklistNewClientSetup.dateHazmatTrainingOnFile) != 0)
        checklistNewClientSetup.byHazmatTrainingOnFile = editStamp;
      if (this.chkCompanyPolicies.Checked != checklistNewClientSetup.isCompanyPolieisGenerated || this.dtCompanyPolicies.Value.Unclip().CompareTo(checklistNewClientSetup.dateCompanyPolieisGenerated) != 0)
        checklistNewClientSetup.byCompanyPolieisGenerated = editStamp;
      if (this.chkClientTraining.Checked != checklistNewClientSetup.isClientTrainingScheduled || this.dtClientTraining.Value.Unclip().CompareTo(checklistNewClientSetup.dateClientTrainingScheduled) != 0)
        checklistNewClientSetup.byClientTrainingScheduled = editStamp;
      if (this.chkAccidents.Checked != checklistNewClientSetup.isAccidentsEntered || this.dtAccidents.Value.Unclip().CompareTo(checklistNewClientSetup.dateAccidentsEntered) != 0)
        checklistNewClientSetup.byAccidentsEntered = editStamp;
      if (this.chkAccidentRegister.Checked != checklistNewClientSetup.isAccidentRegisterCreated || this.dtAccidentRegister.Value.Unclip().CompareTo(checklistNewClientSetup.dateAccidentRegisterCreated) != 0)
        checklistNewClientSetup.byAccidentRegisterCreated = editStamp;
      checklistNewClientSetup.isSharefileAccountCreated = this.chkSharefile.Checked;
      checklistNewClientSetup.isServiceItemsChecked = this.chkServiceItems.Checked;
      checklistNewClientSetup.isMCS150_OnFile = this.chkMcs150.Checked;
      checklistNewClientSetup.isMCS90_OnFile = this.chkMcs90.Checked;
      checklistNewClientSetup.isFmcsaPortalAccess = this.chkFmcsa.Checked;
      checklistNewClientSetup.isDriversEntered = this.chkDriversEntered.Checked;
      checklistNewClientSetup.isDriverFoldersCreated = this.chkDriverFolders.Checked;
      checklistNewClientSetup.isVehiclesEntered = this.chkVehicles.Checked;
      checklistNewClientSetup.isVehicleFoldersCreated = this.chkVehicleFolders.Checked;
      checklistNewClientSetup.isDAConsortiumSetup = this.chkDAConsortium.Checked;
      checklistNewClientSetup.isDACCFFormsSent = this.chkDACCFForms.Checked;
      checklistNewClientSetup.isDAClinicRelationshipsEstablished = this.chkDAClinicRelationships.Checked;
      checklistNewClientSetup.isDAReasonableSuspicionTraining = this.chkDAReasonableSuspicionTraining.Checked;
      checklistNewClientSetup.isRoadsideInspectionsEntered = this.chkRoadsideInspections.Checked;
      checklistNewClientSetup.isSmsScoresEntered = this.chkSmsScores.Checked;
      checklistNewClientSetup.isHazmatRegistration = this.chkHazmatRegistration.Checked;
      checklistNewClientSetup.isHazmatTrainingOnFile = this.chkHazmatTraining.Checked;
      checklistNewClientSetup.isCompanyPolieisGenerated = this.chkCompanyPolicies.Checked;
      checklistNewClientSetup.isClientTrainingScheduled = this.chkClientTraining.Checked;
      checklistNewClientSetup.isAccidentsEntered = this.chkAccidents.Checked;
      checklistNewClientSetup.isAccidentRegisterCreated = this.chkAccidentRegister.Checked;
      checklistNewClientSetup.dateSharefileAccountCreated = this.dtSharefile.Value.Unclip();
      checklistNewClientSetup.dateServiceItemsChecked = this.dtServiceItems.Value.Unclip();
      checklistNewClientSetup.dateMCS150_OnFile = this.dtMcs150.Value.Unclip();
      checklistNewClientSetup.dateMCS90_OnFile = this.dtMcs90.Value.Unclip();
      checklistNewClientSetup.dateFmcsaPortalAccess = this.dtFmcsa.Value.Unclip();
      checklistNewClientSetup.dateDriversEntered = this.dtDrivers.Value.Unclip();
      checklistNewClientSetup.dateDriverFoldersCreated = this.dtDriverFolders.Value.Unclip();
      checklistNewClientSetup.dateVehiclesEntered = this.dtVehicles.Value.Unclip();
      checklistNewClientSetup.dateVehicleFoldersCreated = this.dtVehicleFolders.Value.Unclip();
      checklistNewClientSetup.dateDAConsortiumSetup = this.dtDAConsortium.Value.Unclip();
      checklistNewClientSetup.dateDACCFFormsSent = this.dtDACCF.Value.Unclip();
      checklistNewClientSetup.dateDAClinicRelationshipsEstablished = this.dtDAClinicRelationships.Value.Unclip();
      checklistNewClientSetup.dateDAReasonableSuspicionTraining = this.dtDAReasonableSuspicion.Value.Unclip();
      checklistNewClientSetup.dateRoadsideInspectionsEntered = this.dtRoadsideInspections.Value.Unclip();
      checklistNewClientSetup.dateSmsScoresEntered = this.dtSmsScores.Value.Unclip();
      checklistNewClientSetup.dateHazmatRegistration = this.dtHazmatRegistration.Value.Unclip();
      checklistNewClientSetup.dateHazmatTrainingOnFile = this.dtHazmatTraining.Value.Unclip();
      checklistNewClientSetup.dateCompanyPolieisGenerated = this.dtCompanyPolicies.Value.Unclip();
      checklistNewClientSetup.dateClientTrainingScheduled = this.dtClientTraining.Value.Unclip();
      checklistNewClientSetup.dateAccidentsEntered = this.dtAccidents.Value.Unclip();
      checklistNewClientSetup.dateAccidentRegisterCreated = this.dtAccidentRegister.Value.Unclip();
    }

    public void Initialize(Logic.ThreadPool threadPool)
    {
    }

    public void SetValues(Logic.ServiceContract contract)
    {
      this._contract = contract;
      this.Enabled = this._contract.id != -1;
      this.lstServiceItems.Items = Enumerable.ToList<ServiceItemsList.ServiceItemData>(Enumerable.Select<Logic.ServiceContract.ServiceItemData, ServiceItemsList.ServiceItemData>((IEnumerable<Logic.ServiceContract.ServiceItemData>) this._contract.serviceItems, (Func<Logic.ServiceContract.ServiceItemData, ServiceItemsList.ServiceItemData>) (item => new ServiceItemsList.ServiceItemData()
      {
        Id = item.id,
        EditedBy = item.EditedBy,
        EditedDate = Conversions.ToDate(item.EditedDate),
        Checked = item.Checked
      })));
      Logic.NewClientSetupCheckList checklistNewClientSetup = this._contract.checklistNewClientSetup;
      this.txtSharefile.Text = checklistNewClientSetup.bySharefileAccountCreated;
      this.txtServiceItems.Text = checklistNewClientSetup.byServiceItemsChecked;
      this.txtMCS150.Text = checklistNewClientSetup.byMCS150_OnFile;
      this.txtMCS90.Text = checklistNewClientSetup.byMCS90_OnFile;
      this.txtFmcsa.Text = checklistNewClientSetup.byFmcsaPortalAccess;
      this.txtDriversEntered.Text = checklistNewClientSetup.byDriversEntered;
      this.txtDriverFolders.Text = checklistNewClientSetup.byDriverFoldersCreated;
      this.txtVehicles.Text = checklistNewClientSetup.byVehiclesEntered;
      this.txtVehicleFolders.Text = checklistNewClientSetup.byVehicleFoldersCreated;
      this.txtDAConsortium.Text = checklistNewClientSetup.byDAConsortiumSetup;
      this.txtDACCF.Text = checklistNewClientSetup.byDACCFFormsSent;
      this.txtDAClinic.Text = checklistNewClientSetup.byDAClinicRelationshipsEstablished;
      this.txtDATraining.Text = checklistNewClientSetup.byDAReasonableSuspicionTraining;
      this.txtRoadsideInspections.Text = checklistNewClientSetup.byRoadsideInspectionsEntered;
      this.txtSmsScores.Text = checklistNewClientSetup.bySmsScoresEntered;
      this.txtHazmatRegistration.Text = checklistNewClientSetup.byHazmatRegistration;
      this.txtHazmatTraining.Text = checklistNewClientSetup.byHazmatTrainingOnFile;
      this.txtCompanyPolicies.Text = checklistNewClientSetup.byCompanyPolieisGenerated;
      this.txtClientTraining.Text = checklistNewClientSetup.byClientTrainingScheduled;
      this.txtAccidentsEntered.Text = checklistNewClientSetup.byAccidentsEntered;
      this.txtAccidentRegister.Text = checklistNewClientSetup.byAccidentRegisterCreated;
      this.chkSharefile.Checked = checklistNewClientSetup.isSharefileAccountCreated;
      this.chkServiceItems.Checked = checklistNewClientSetup.isServiceItemsChecked;
      this.chkMcs150.Checked = checklistNewClientSetup.isMCS150_OnFile;
      this.chkMcs90.Checked = checklistNewClientSetup.isMCS90_OnFile;
      this.chkFmcsa.Checked = checklistNewClientSetup.isFmcsaPortalAccess;
      this.chkDriversEntered.Checked = checklistNewClientSetup.isDriversEntered;
      this.chkDriverFolders.Checked = checklistNewClientSetup.isDriverFoldersCreated;
      this.chkVehicles.Checked = checklistNewClientSetup.isVehiclesEntered;
      this.chkVehicleFolders.Checked = checklistNewClientSetup.isVehicleFoldersCreated;
      this.chkDAConsortium.Checked = checklistNewClientSetup.isDAConsortiumSetup;
      this.chkDACCFForms.Checked = checklistNewClientSetup.isDACCFFormsSent;
      this.chkDAClinicRelationships.Checked = checklistNewClientSetup.isDAClinicRelationshipsEstablished;
      this.chkDAReasonableSuspicionTraining.Checked = checklistNewClientSetup.isDAReasonableSuspicionTraining;
      this.chkRoadsideInspections.Checked = checklistNewClientSetup.isRoadsideInspectionsEntered;
      this.chkSmsScores.Checked = checklistNewClientSetup.isSmsScoresEntered;
      this.chkHazmatRegistration.Checked = checklistNewClientSetup.isHazmatRegistration;
      this.chkHazmatTraining.Checked = checklistNewClientSetup.isHazmatTrainingOnFile;
      this.chkCompanyPolicies.Checked = checklistNewClientSetup.isCompanyPolieisGenerated;
      this.chkClientTraining.Checked = checklistNewClientSetup.isClientTrainingScheduled;
      this.chkAccidents.Checked = checklistNewClientSetup.isAccidentsEntered;
      this.chkAccidentRegister.Checked = checklistNewClientSetup.isAccidentRegisterCreated;
      this.dtSharefile.Value = checklistNewClientSetup.dateSharefileAccountCreated.Clip();
      this.dtServiceItems.Value = checklistNewClientSetup.dateServiceItemsChecked.Clip();
      this.dtMcs150.Value = checklistNewClientSetup.dateMCS150_OnFile.Clip();
      this.dtMcs90.Value = checklistNewClientSetup.dateMCS90_OnFile.Clip();
      this.dtFmcsa.Value = checklistNewClientSetup.dateFmcsaPortalAccess.Clip();
      this.dtDrivers.Value = checklistNewClientSetup.dateDriversEntered.Clip();
      this.dtDriverFolders.Value = checklistNewClientSetup.dateDriverFoldersCreated.Clip();
      this.dtVehicles.Value = checklistNewClientSetup.dateVehiclesEntered.Clip();
      this.dtVehicleFolders.Value = checklistNewClientSetup.dateVehicleFoldersCreated.Clip();
      this.dtDAConsortium.Value = checklistNewClientSetup.dateDAConsortiumSetup.Clip();
      this.dtDACCF.Value = checklistNewClientSetup.dateDACCFFormsSent.Clip();
      this.dtDAClinicRelationships.Value = checklistNewClientSetup.dateDAClinicRelationshipsEstablished.Clip();
      this.dtDAReasonableSuspicion.Value = checklistNewClientSetup.dateDAReasonableSuspicionTraining.Clip();
      this.dtRoadsideInspections.Value = checklistNewClientSetup.dateRoadsideInspectionsEntered.Clip();
      this.dtSmsScores.Value = checklistNewClientSetup.dateSmsScoresEntered.Clip();
      this.dtHazmatRegistration.Value = checklistNewClientSetup.dateHazmatRegistration.Clip();
      this.dtHazmatTraining.Value = checklistNewClientSetup.dateHazmatTrainingOnFile.Clip();
      this.dtCompanyPolicies.Value = checklistNewClientSetup.dateCompanyPolieisGenerated.Clip();
      this.dtClientTraining.Value = checklistNewClientSetup.dateClientTrainingScheduled.Clip();
      this.dtAccidents.Value = checklistNewClientSetup.dateAccidentsEntered.Clip();
      this.dtAccidentRegister.Value = checklistNewClientSetup.dateAccidentRegisterCreated.Clip();
    }

    public void UpdatePerPermissions(Func<string, bool> permFunc)
    {
      if (Logic.CompanySettings.LoadCached().isOBDAVIO)
        return;
      this.grpClientChecklist.Visible = false;
    }

    private void btnSave_Click(object sender, EventArgs e)
    {
    }

    private void btnSave_Click_1(object sender, EventArgs e)
    {
    }
  }
}
