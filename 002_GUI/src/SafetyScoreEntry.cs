/*
 * Windows form for entering or editing one safety score record: twelve numeric score boxes, each
 * beside a disabled threshold box, plus a date, notes and entered/edited stamps. The constructor
 * names and sizes the twelve row labels from the cached company settings, then closes the form if
 * the current user lacks its permission. A caller must then call LoadById or LoadNew, which set
 * _customer and _score and copy them into the controls through _FillData. The threshold column
 * shown depends on the customer: passenger, hasmat or general. Save checks that every score box
 * has text, copies the controls back into _score through _GetUserEdits, stores it, reloads it and
 * then raises onChange.
 */
namespace GUI
{
    using GUI.My;
    using global::Logic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    /// <summary>
    /// Controls live in private fields that are reached through properties. The properties for the
    /// buttons and score boxes also attach this form's handlers, so assigning a control through its
    /// property is what wires its events.
    /// </summary>
    [DesignerGenerated]
    public class SafetyScoreEntry : Form
    {
        private IContainer components;
        /// <summary>
        /// Contract and score ids are shown in disabled boxes, so the user can see them but not
        /// edit them, and _GetUserEdits never reads them back.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtContractID")]
        private TextBox _txtContractID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScoreID")]
        private TextBox _txtScoreID;
        /// <summary>
        /// Short-format picker for the score date. Its value goes through Clip when loaded in
        /// _FillData and through Unclip when read back in _GetUserEdits.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("dtDate")]
        private DateTimePicker _dtDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Label1")]
        private Label _Label1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Label2")]
        private Label _Label2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Label3")]
        private Label _Label3;
        /// <summary>
        /// Row labels lbl1 to lbl12 sit left of Panel2 at x 12, with rows 26 px apart. Their
        /// top-to-bottom order is 1, 7, 2, 5, 4, 6, 3, 8, 9, 10, 11, 12, and each label's y lines
        /// up with its own txtScoreN row. For example, lbl7 at 119 matches txtScore7 at Panel2's 90
        /// plus 26 plus 3. The constructor replaces their designer text with score names from the
        /// company settings.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl1")]
        private Label _lbl1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl7")]
        private Label _lbl7;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl2")]
        private Label _lbl2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl5")]
        private Label _lbl5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl4")]
        private Label _lbl4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl6")]
        private Label _lbl6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl3")]
        private Label _lbl3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl8")]
        private Label _lbl8;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl9")]
        private Label _lbl9;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl10")]
        private Label _lbl10;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lblNotes")]
        private Label _lblNotes;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Label15")]
        private Label _Label15;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Label16")]
        private Label _Label16;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Label17")]
        private Label _Label17;
        /// <summary>
        /// The three buttons are anchored bottom right, so they follow the form's lower-right
        /// corner when it is resized. Their Click handlers are attached by the property setters.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("btnNew")]
        private Button _btnNew;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("btnSave")]
        private Button _btnSave;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("btnExit")]
        private Button _btnExit;
        /// <summary>
        /// The txtScoreN boxes hold user input and each carries the shared TextChanged handler. The
        /// matching txtThresholdN boxes are disabled and only show values written by _FillData.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore1")]
        private NumericTextbox _txtScore1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold1")]
        private NumericTextbox _txtThreshold1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold7")]
        private NumericTextbox _txtThreshold7;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore7")]
        private NumericTextbox _txtScore7;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold5")]
        private NumericTextbox _txtThreshold5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore5")]
        private NumericTextbox _txtScore5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold2")]
        private NumericTextbox _txtThreshold2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore2")]
        private NumericTextbox _txtScore2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold8")]
        private NumericTextbox _txtThreshold8;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore8")]
        private NumericTextbox _txtScore8;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold3")]
        private NumericTextbox _txtThreshold3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore3")]
        private NumericTextbox _txtScore3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold6")]
        private NumericTextbox _txtThreshold6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore6")]
        private NumericTextbox _txtScore6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold4")]
        private NumericTextbox _txtThreshold4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore4")]
        private NumericTextbox _txtScore4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold10")]
        private NumericTextbox _txtThreshold10;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore10")]
        private NumericTextbox _txtScore10;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold9")]
        private NumericTextbox _txtThreshold9;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore9")]
        private NumericTextbox _txtScore9;
        /// <summary>
        /// Multiline and anchored on all four sides, so this is the control that grows when the
        /// form is resized. Its text is stored as typed.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtNotes")]
        private TextBox _txtNotes;
        /// <summary>
        /// The entered and edited stamps are disabled boxes anchored bottom right. _FillData writes
        /// them and nothing reads them back.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtEdited")]
        private TextBox _txtEdited;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtEntered")]
        private TextBox _txtEntered;
        /// <summary>
        /// Holds the per-box "required" errors set by _Validate and txtScore_TextChanged. Its
        /// HasErrors result decides whether btnSave is enabled.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("validator")]
        private Validator _validator;
        /// <summary>
        /// Panel1 holds the ids, the date and the "Threshold" heading, with inputs at x 70. Label17
        /// at x 176 inside Panel1 lands at 188 on the form, over the threshold column at Panel2's
        /// 82 plus 106.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Panel1")]
        private Panel _Panel1;
        /// <summary>
        /// Panel2 holds the score and threshold grid, with scores at x 0 and thresholds at x 106.
        /// The constructor shifts it and Panel1 right by the same amount.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("Panel2")]
        private Panel _Panel2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl11")]
        private Label _lbl11;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold11")]
        private NumericTextbox _txtThreshold11;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore11")]
        private NumericTextbox _txtScore11;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtThreshold12")]
        private NumericTextbox _txtThreshold12;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("txtScore12")]
        private NumericTextbox _txtScore12;
        [DebuggerBrowsable(DebuggerBrowsableState.Never), AccessedThroughProperty("lbl12")]
        private Label _lbl12;
        /// <summary>
        /// Disposes the designer container only on an explicit dispose. The base call sits in
        /// finally so the form's own cleanup still runs if that throws.
        /// </summary>
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && (components != null))
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Builds each control and assigns it through its property, so the setters attach the Click
        /// and TextChanged handlers as controls are created. Layout is suspended on both panels and
        /// the form while positions are set. The validator's setup is bracketed by BeginInit and
        /// EndInit. AutoScaleMode None keeps these pixel values as written, which the constructor
        /// relies on when it adds offsets to 12, 82 and 358.
        /// </summary>
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager componentResourceManager = new System.ComponentModel.ComponentResourceManager(typeof(GUI.SafetyScoreEntry));
            this.txtContractID = new TextBox();
            this.txtScoreID = new TextBox();
            this.dtDate = new DateTimePicker();
            this.Label1 = new Label();
            this.Label2 = new Label();
            this.Label3 = new Label();
            this.lbl1 = new Label();
            this.lbl7 = new Label();
            this.lbl2 = new Label();
            this.lbl5 = new Label();
            this.lbl4 = new Label();
            this.lbl6 = new Label();
            this.lbl3 = new Label();
            this.lbl8 = new Label();
            this.lbl9 = new Label();
            this.lbl10 = new Label();
            this.lblNotes = new Label();
            this.Label15 = new Label();
            this.Label16 = new Label();
            this.Label17 = new Label();
            this.btnNew = new Button();
            this.btnSave = new Button();
            this.btnExit = new Button();
            this.txtNotes = new TextBox();
            this.txtEdited = new TextBox();
            this.txtEntered = new TextBox();
            this.Panel2 = new Panel();
            this.txtThreshold11 = new NumericTextbox();
            this.txtScore11 = new NumericTextbox();
            this.txtScore1 = new NumericTextbox();
            this.txtThreshold1 = new NumericTextbox();
            this.txtScore7 = new NumericTextbox();
            this.txtThreshold7 = new NumericTextbox();
            this.txtThreshold10 = new NumericTextbox();
            this.txtScore2 = new NumericTextbox();
            this.txtScore10 = new NumericTextbox();
            this.txtThreshold2 = new NumericTextbox();
            this.txtThreshold9 = new NumericTextbox();
            this.txtScore5 = new NumericTextbox();
            this.txtScore9 = new NumericTextbox();
            this.txtThreshold5 = new NumericTextbox();
            this.txtThreshold8 = new NumericTextbox();
            this.txtScore4 = new NumericTextbox();
            this.txtScore8 = new NumericTextbox();
            this.txtThreshold4 = new NumericTextbox();
            this.txtThreshold3 = new NumericTextbox();
            this.txtScore6 = new NumericTextbox();
            this.txtScore3 = new NumericTextbox();
            this.txtThreshold6 = new NumericTextbox();
            this.Panel1 = new Panel();
            this.validator = new Validator();
            this.lbl11 = new Label();
            this.lbl12 = new Label();
            this.txtThreshold12 = new NumericTextbox();
            this.txtScore12 = new NumericTextbox();
            this.Panel2.SuspendLayout();
            this.Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.validator).BeginInit();
            this.SuspendLayout();
            this.txtContractID.Enabled = false;
            this.txtContractID.Location = new System.Drawing.Point(70, 0);
            this.txtContractID.Name = "txtContractID";
            this.txtContractID.Size = new System.Drawing.Size(100, 20);
            this.txtContractID.TabIndex = 0;
            this.txtScoreID.Enabled = false;
            this.txtScoreID.Location = new System.Drawing.Point(70, 26);
            this.txtScoreID.Name = "txtScoreID";
            this.txtScoreID.Size = new System.Drawing.Size(100, 20);
            this.txtScoreID.TabIndex = 1;
            this.dtDate.Format = DateTimePickerFormat.Short;
            this.dtDate.Location = new System.Drawing.Point(70, 52);
            this.dtDate.Name = "dtDate";
            this.dtDate.Size = new System.Drawing.Size(100, 20);
            this.dtDate.TabIndex = 2;
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(0, 6);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(64, 13);
            this.Label1.TabIndex = 13;
            this.Label1.Text = "Contract ID:";
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(12, 29);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(52, 13);
            this.Label2.TabIndex = 14;
            this.Label2.Text = "Score ID:";
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(0, 55);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(64, 13);
            this.Label3.TabIndex = 15;
            this.Label3.Text = "Score Date:";
            this.lbl1.Location = new System.Drawing.Point(12, 93);
            this.lbl1.Name = "lbl1";
            this.lbl1.Size = new System.Drawing.Size(23, 13);
            this.lbl1.TabIndex = 16;
            this.lbl1.Text = "lbl1";
            this.lbl1.TextAlign = ContentAlignment.TopRight;
            this.lbl7.Location = new System.Drawing.Point(12, 119);
            this.lbl7.Name = "lbl7";
            this.lbl7.Size = new System.Drawing.Size(23, 13);
            this.lbl7.TabIndex = 17;
            this.lbl7.Text = "lbl7";
            this.lbl7.TextAlign = ContentAlignment.TopRight;
            this.lbl2.Location = new System.Drawing.Point(12, 145);
            this.lbl2.Name = "lbl2";
            this.lbl2.Size = new System.Drawing.Size(23, 13);
            this.lbl2.TabIndex = 18;
            this.lbl2.Text = "lbl2";
            this.lbl2.TextAlign = ContentAlignment.TopRight;
            this.lbl5.Location = new System.Drawing.Point(12, 171);
            this.lbl5.Name = "lbl5";
            this.lbl5.Size = new System.Drawing.Size(23, 13);
            this.lbl5.TabIndex = 19;
            this.lbl5.Text = "lbl5";
            this.lbl5.TextAlign = ContentAlignment.TopRight;
            this.lbl4.Location = new System.Drawing.Point(12, 197);
            this.lbl4.Name = "lbl4";
            this.lbl4.Size = new System.Drawing.Size(64, 13);
            this.lbl4.TabIndex = 20;
            this.lbl4.Text = "lbl4 padding";
            this.lbl4.TextAlign = ContentAlignment.TopRight;
            this.lbl6.Location = new System.Drawing.Point(12, 223);
            this.lbl6.Name = "lbl6";
            this.lbl6.Size = new System.Drawing.Size(23, 13);
            this.lbl6.TabIndex = 21;
            this.lbl6.Text = "lbl6";
            this.lbl6.TextAlign = ContentAlignment.TopRight;
            this.lbl3.Location = new System.Drawing.Point(12, 249);
            this.lbl3.Name = "lbl3";
            this.lbl3.Size = new System.Drawing.Size(23, 13);
            this.lbl3.TabIndex = 22;
            this.lbl3.Text = "lbl3";
            this.lbl3.TextAlign = ContentAlignment.TopRight;
            this.lbl8.Location = new System.Drawing.Point(12, 275);
            this.lbl8.Name = "lbl8";
            this.lbl8.Size = new System.Drawing.Size(23, 13);
            this.lbl8.TabIndex = 23;
            this.lbl8.Text = "lbl8";
            this.lbl8.TextAlign = ContentAlignment.TopRight;
            this.lbl9.Location = new System.Drawing.Point(12, 301);
            this.lbl9.Name = "lbl9";
            this.lbl9.Size = new System.Drawing.Size(23, 13);
            this.lbl9.TabIndex = 24;
            this.lbl9.Text = "lbl9";
            this.lbl9.TextAlign = ContentAlignment.TopRight;
            this.lbl10.Location = new System.Drawing.Point(12, 327);
            this.lbl10.Name = "lbl10";
            this.lbl10.Size = new System.Drawing.Size(23, 13);
            this.lbl10.TabIndex = 25;
            this.lbl10.Text = "lbl9";
            this.lbl10.TextAlign = ContentAlignment.TopRight;
            this.lblNotes.AutoSize = true;
            this.lblNotes.Location = new System.Drawing.Point(38, 409);
            this.lblNotes.Name = "lblNotes";
            this.lblNotes.Size = new System.Drawing.Size(38, 13);
            this.lblNotes.TabIndex = 26;
            this.lblNotes.Text = "Notes:";
            this.Label15.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(60, 571);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(47, 13);
            this.Label15.TabIndex = 27;
            this.Label15.Text = "Entered:";
            this.Label16.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.Label16.AutoSize = true;
            this.Label16.Location = new System.Drawing.Point(67, 597);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(40, 13);
            this.Label16.TabIndex = 28;
            this.Label16.Text = "Edited:";
            this.Label17.Location = new System.Drawing.Point(176, 55);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(100, 13);
            this.Label17.TabIndex = 32;
            this.Label17.Text = "Threshold";
            this.Label17.TextAlign = ContentAlignment.TopCenter;
            this.btnNew.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.btnNew.Location = new System.Drawing.Point(124, 632);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(75, 23);
            this.btnNew.TabIndex = 43;
            this.btnNew.Text = "New";
            this.btnNew.UseVisualStyleBackColor = true;
            this.btnSave.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.btnSave.Location = new System.Drawing.Point(205, 632);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 44;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.btnExit.Location = new System.Drawing.Point(286, 632);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(75, 23);
            this.btnExit.TabIndex = 45;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            this.txtNotes.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.txtNotes.Location = new System.Drawing.Point(82, 409);
            this.txtNotes.Multiline = true;
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Size = new System.Drawing.Size(279, 153);
            this.txtNotes.TabIndex = 66;
            this.txtEdited.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.txtEdited.Enabled = false;
            this.txtEdited.Location = new System.Drawing.Point(113, 594);
            this.txtEdited.Name = "txtEdited";
            this.txtEdited.Size = new System.Drawing.Size(248, 20);
            this.txtEdited.TabIndex = 67;
            this.txtEntered.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.txtEntered.Enabled = false;
            this.txtEntered.Location = new System.Drawing.Point(113, 568);
            this.txtEntered.Name = "txtEntered";
            this.txtEntered.Size = new System.Drawing.Size(248, 20);
            this.txtEntered.TabIndex = 68;
            this.Panel2.Controls.Add(this.txtThreshold12);
            this.Panel2.Controls.Add(this.txtScore12);
            this.Panel2.Controls.Add(this.txtThreshold11);
            this.Panel2.Controls.Add(this.txtScore11);
            this.Panel2.Controls.Add(this.txtScore1);
            this.Panel2.Controls.Add(this.txtThreshold1);
            this.Panel2.Controls.Add(this.txtScore7);
            this.Panel2.Controls.Add(this.txtThreshold7);
            this.Panel2.Controls.Add(this.txtThreshold10);
            this.Panel2.Controls.Add(this.txtScore2);
            this.Panel2.Controls.Add(this.txtScore10);
            this.Panel2.Controls.Add(this.txtThreshold2);
            this.Panel2.Controls.Add(this.txtThreshold9);
            this.Panel2.Controls.Add(this.txtScore5);
            this.Panel2.Controls.Add(this.txtScore9);
            this.Panel2.Controls.Add(this.txtThreshold5);
            this.Panel2.Controls.Add(this.txtThreshold8);
            this.Panel2.Controls.Add(this.txtScore4);
            this.Panel2.Controls.Add(this.txtScore8);
            this.Panel2.Controls.Add(this.txtThreshold4);
            this.Panel2.Controls.Add(this.txtThreshold3);
            this.Panel2.Controls.Add(this.txtScore6);
            this.Panel2.Controls.Add(this.txtScore3);
            this.Panel2.Controls.Add(this.txtThreshold6);
            this.Panel2.Location = new System.Drawing.Point(82, 90);
            this.Panel2.Name = "Panel2";
            this.Panel2.Size = new System.Drawing.Size(207, 313);
            this.Panel2.TabIndex = 2;
            this.txtThreshold11.allowDecimals = true;
            this.txtThreshold11.Enabled = false;
            this.txtThreshold11.Location = new System.Drawing.Point(106, 260);
            this.txtThreshold11.Name = "txtThreshold11";
            this.txtThreshold11.paddedLength = 0;
            this.txtThreshold11.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold11.TabIndex = 73;
            this.txtScore11.allowDecimals = true;
            this.txtScore11.Location = new System.Drawing.Point(0, 260);
            this.txtScore11.Name = "txtScore11";
            this.txtScore11.paddedLength = 0;
            this.txtScore11.Size = new System.Drawing.Size(100, 20);
            this.txtScore11.TabIndex = 72;
            this.txtScore1.allowDecimals = true;
            this.txtScore1.Location = new System.Drawing.Point(0, 0);
            this.txtScore1.Name = "txtScore1";
            this.txtScore1.paddedLength = 0;
            this.txtScore1.Size = new System.Drawing.Size(100, 20);
            this.txtScore1.TabIndex = 46;
            this.txtThreshold1.allowDecimals = true;
            this.txtThreshold1.Enabled = false;
            this.txtThreshold1.Location = new System.Drawing.Point(106, 0);
            this.txtThreshold1.Name = "txtThreshold1";
            this.txtThreshold1.paddedLength = 0;
            this.txtThreshold1.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold1.TabIndex = 47;
            this.txtScore7.allowDecimals = true;
            this.txtScore7.Location = new System.Drawing.Point(0, 26);
            this.txtScore7.Name = "txtScore7";
            this.txtScore7.paddedLength = 0;
            this.txtScore7.Size = new System.Drawing.Size(100, 20);
            this.txtScore7.TabIndex = 48;
            this.txtThreshold7.allowDecimals = true;
            this.txtThreshold7.Enabled = false;
            this.txtThreshold7.Location = new System.Drawing.Point(106, 26);
            this.txtThreshold7.Name = "txtThreshold7";
            this.txtThreshold7.paddedLength = 0;
            this.txtThreshold7.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold7.TabIndex = 49;
            this.txtThreshold10.allowDecimals = true;
            this.txtThreshold10.Enabled = false;
            this.txtThreshold10.Location = new System.Drawing.Point(106, 234);
            this.txtThreshold10.Name = "txtThreshold10";
            this.txtThreshold10.paddedLength = 0;
            this.txtThreshold10.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold10.TabIndex = 65;
            this.txtScore2.allowDecimals = true;
            this.txtScore2.Location = new System.Drawing.Point(0, 52);
            this.txtScore2.Name = "txtScore2";
            this.txtScore2.paddedLength = 0;
            this.txtScore2.Size = new System.Drawing.Size(100, 20);
            this.txtScore2.TabIndex = 50;
            this.txtScore10.allowDecimals = true;
            this.txtScore10.Location = new System.Drawing.Point(0, 234);
            this.txtScore10.Name = "txtScore10";
            this.txtScore10.paddedLength = 0;
            this.txtScore10.Size = new System.Drawing.Size(100, 20);
            this.txtScore10.TabIndex = 64;
            this.txtThreshold2.allowDecimals = true;
            this.txtThreshold2.Enabled = false;
            this.txtThreshold2.Location = new System.Drawing.Point(106, 52);
            this.txtThreshold2.Name = "txtThreshold2";
            this.txtThreshold2.paddedLength = 0;
            this.txtThreshold2.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold2.TabIndex = 51;
            this.txtThreshold9.allowDecimals = true;
            this.txtThreshold9.Enabled = false;
            this.txtThreshold9.Location = new System.Drawing.Point(106, 208);
            this.txtThreshold9.Name = "txtThreshold9";
            this.txtThreshold9.paddedLength = 0;
            this.txtThreshold9.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold9.TabIndex = 63;
            this.txtScore5.allowDecimals = true;
            this.txtScore5.Location = new System.Drawing.Point(0, 78);
            this.txtScore5.Name = "txtScore5";
            this.txtScore5.paddedLength = 0;
            this.txtScore5.Size = new System.Drawing.Size(100, 20);
            this.txtScore5.TabIndex = 52;
            this.txtScore9.allowDecimals = true;
            this.txtScore9.Location = new System.Drawing.Point(0, 208);
            this.txtScore9.Name = "txtScore9";
            this.txtScore9.paddedLength = 0;
            this.txtScore9.Size = new System.Drawing.Size(100, 20);
            this.txtScore9.TabIndex = 62;
            this.txtThreshold5.allowDecimals = true;
            this.txtThreshold5.Enabled = false;
            this.txtThreshold5.Location = new System.Drawing.Point(106, 78);
            this.txtThreshold5.Name = "txtThreshold5";
            this.txtThreshold5.paddedLength = 0;
            this.txtThreshold5.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold5.TabIndex = 53;
            this.txtThreshold8.allowDecimals = true;
            this.txtThreshold8.Enabled = false;
            this.txtThreshold8.Location = new System.Drawing.Point(106, 182);
            this.txtThreshold8.Name = "txtThreshold8";
            this.txtThreshold8.paddedLength = 0;
            this.txtThreshold8.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold8.TabIndex = 61;
            this.txtScore4.allowDecimals = true;
            this.txtScore4.Location = new System.Drawing.Point(0, 104);
            this.txtScore4.Name = "txtScore4";
            this.txtScore4.paddedLength = 0;
            this.txtScore4.Size = new System.Drawing.Size(100, 20);
            this.txtScore4.TabIndex = 54;
            this.txtScore8.allowDecimals = true;
            this.txtScore8.Location = new System.Drawing.Point(0, 182);
            this.txtScore8.Name = "txtScore8";
            this.txtScore8.paddedLength = 0;
            this.txtScore8.Size = new System.Drawing.Size(100, 20);
            this.txtScore8.TabIndex = 60;
            this.txtThreshold4.allowDecimals = true;
            this.txtThreshold4.Enabled = false;
            this.txtThreshold4.Location = new System.Drawing.Point(106, 104);
            this.txtThreshold4.Name = "txtThreshold4";
            this.txtThreshold4.paddedLength = 0;
            this.txtThreshold4.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold4.TabIndex = 55;
            this.txtThreshold3.allowDecimals = true;
            this.txtThreshold3.Enabled = false;
            this.txtThreshold3.Location = new System.Drawing.Point(106, 156);
            this.txtThreshold3.Name = "txtThreshold3";
            this.txtThreshold3.paddedLength = 0;
            this.txtThreshold3.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold3.TabIndex = 59;
            this.txtScore6.allowDecimals = true;
            this.txtScore6.Location = new System.Drawing.Point(0, 130);
            this.txtScore6.Name = "txtScore6";
            this.txtScore6.paddedLength = 0;
            this.txtScore6.Size = new System.Drawing.Size(100, 20);
            this.txtScore6.TabIndex = 56;
            this.txtScore3.allowDecimals = true;
            this.txtScore3.Location = new System.Drawing.Point(0, 156);
            this.txtScore3.Name = "txtScore3";
            this.txtScore3.paddedLength = 0;
            this.txtScore3.Size = new System.Drawing.Size(100, 20);
            this.txtScore3.TabIndex = 58;
            this.txtThreshold6.allowDecimals = true;
            this.txtThreshold6.Enabled = false;
            this.txtThreshold6.Location = new System.Drawing.Point(106, 130);
            this.txtThreshold6.Name = "txtThreshold6";
            this.txtThreshold6.paddedLength = 0;
            this.txtThreshold6.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold6.TabIndex = 57;
            this.Panel1.Controls.Add(this.txtContractID);
            this.Panel1.Controls.Add(this.txtScoreID);
            this.Panel1.Controls.Add(this.dtDate);
            this.Panel1.Controls.Add(this.Label1);
            this.Panel1.Controls.Add(this.Label2);
            this.Panel1.Controls.Add(this.Label3);
            this.Panel1.Controls.Add(this.Label17);
            this.Panel1.Location = new System.Drawing.Point(12, 12);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new System.Drawing.Size(277, 72);
            this.Panel1.TabIndex = 0;
            this.validator.ContainerControl = this;
            this.validator.Enabled = true;
            this.lbl11.Location = new System.Drawing.Point(12, 354);
            this.lbl11.Name = "lbl11";
            this.lbl11.Size = new System.Drawing.Size(23, 13);
            this.lbl11.TabIndex = 69;
            this.lbl11.Text = "lbl9";
            this.lbl11.TextAlign = ContentAlignment.TopRight;
            this.lbl12.Location = new System.Drawing.Point(12, 379);
            this.lbl12.Name = "lbl12";
            this.lbl12.Size = new System.Drawing.Size(23, 13);
            this.lbl12.TabIndex = 70;
            this.lbl12.Text = "lbl9";
            this.lbl12.TextAlign = ContentAlignment.TopRight;
            this.txtThreshold12.allowDecimals = true;
            this.txtThreshold12.Enabled = false;
            this.txtThreshold12.Location = new System.Drawing.Point(106, 286);
            this.txtThreshold12.Name = "txtThreshold12";
            this.txtThreshold12.paddedLength = 0;
            this.txtThreshold12.Size = new System.Drawing.Size(100, 20);
            this.txtThreshold12.TabIndex = 75;
            this.txtScore12.allowDecimals = true;
            this.txtScore12.Location = new System.Drawing.Point(0, 286);
            this.txtScore12.Name = "txtScore12";
            this.txtScore12.paddedLength = 0;
            this.txtScore12.Size = new System.Drawing.Size(100, 20);
            this.txtScore12.TabIndex = 74;
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(373, 667);
            this.Controls.Add(this.lbl12);
            this.Controls.Add(this.lbl11);
            this.Controls.Add(this.Panel1);
            this.Controls.Add(this.Panel2);
            this.Controls.Add(this.txtEntered);
            this.Controls.Add(this.txtEdited);
            this.Controls.Add(this.txtNotes);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnNew);
            this.Controls.Add(this.Label16);
            this.Controls.Add(this.Label15);
            this.Controls.Add(this.lblNotes);
            this.Controls.Add(this.lbl10);
            this.Controls.Add(this.lbl9);
            this.Controls.Add(this.lbl8);
            this.Controls.Add(this.lbl3);
            this.Controls.Add(this.lbl6);
            this.Controls.Add(this.lbl4);
            this.Controls.Add(this.lbl5);
            this.Controls.Add(this.lbl2);
            this.Controls.Add(this.lbl7);
            this.Controls.Add(this.lbl1);
            this.Icon = (System.Drawing.Icon)componentResourceManager.GetObject("$this.Icon");
            this.MinimumSize = new System.Drawing.Size(358, 568);
            this.Name = "SafetyScoreEntry";
            this.Text = "Safety Score Entry/Edit";
            this.Panel2.ResumeLayout(false);
            this.Panel2.PerformLayout();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.validator).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// Plain accessor. The synchronized setter locks the form instance while the field is
        /// replaced, and no handler is attached.
        /// </summary>
        internal virtual TextBox txtContractID
        {
            get
            {
                return this._txtContractID;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtContractID = value;
            }
        }

        internal virtual TextBox txtScoreID
        {
            get
            {
                return this._txtScoreID;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtScoreID = value;
            }
        }

        internal virtual DateTimePicker dtDate
        {
            get
            {
                return this._dtDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._dtDate = value;
            }
        }

        internal virtual Label Label1
        {
            get
            {
                return this._Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label1 = value;
            }
        }

        internal virtual Label Label2
        {
            get
            {
                return this._Label2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label2 = value;
            }
        }

        internal virtual Label Label3
        {
            get
            {
                return this._Label3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label3 = value;
            }
        }

        internal virtual Label lbl1
        {
            get
            {
                return this._lbl1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl1 = value;
            }
        }

        internal virtual Label lbl7
        {
            get
            {
                return this._lbl7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl7 = value;
            }
        }

        internal virtual Label lbl2
        {
            get
            {
                return this._lbl2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl2 = value;
            }
        }

        internal virtual Label lbl5
        {
            get
            {
                return this._lbl5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl5 = value;
            }
        }

        internal virtual Label lbl4
        {
            get
            {
                return this._lbl4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl4 = value;
            }
        }

        internal virtual Label lbl6
        {
            get
            {
                return this._lbl6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl6 = value;
            }
        }

        internal virtual Label lbl3
        {
            get
            {
                return this._lbl3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl3 = value;
            }
        }

        internal virtual Label lbl8
        {
            get
            {
                return this._lbl8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl8 = value;
            }
        }

        internal virtual Label lbl9
        {
            get
            {
                return this._lbl9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl9 = value;
            }
        }

        internal virtual Label lbl10
        {
            get
            {
                return this._lbl10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl10 = value;
            }
        }

        internal virtual Label lblNotes
        {
            get
            {
                return this._lblNotes;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblNotes = value;
            }
        }

        internal virtual Label Label15
        {
            get
            {
                return this._Label15;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label15 = value;
            }
        }

        internal virtual Label Label16
        {
            get
            {
                return this._Label16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label16 = value;
            }
        }

        internal virtual Label Label17
        {
            get
            {
                return this._Label17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label17 = value;
            }
        }

        /// <summary>
        /// The setter moves the Click handler from the old button to the new one. A freshly built
        /// delegate still removes the old subscription, because delegates compare equal by target
        /// and method.
        /// </summary>
        internal virtual Button btnNew
        {
            get
            {
                return this._btnNew;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.btnNew_Click);
                Button button = this._btnNew;
                if (button != null)
                {
                    button.Click -= value2;
                }
                this._btnNew = value;
                button = this._btnNew;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual Button btnSave
        {
            get
            {
                return this._btnSave;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.btnSave_Click);
                Button button = this._btnSave;
                if (button != null)
                {
                    button.Click -= value2;
                }
                this._btnSave = value;
                button = this._btnSave;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual Button btnExit
        {
            get
            {
                return this._btnExit;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.btnExit_Click);
                Button button = this._btnExit;
                if (button != null)
                {
                    button.Click -= value2;
                }
                this._btnExit = value;
                button = this._btnExit;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        /// <summary>
        /// Same handler move as the buttons, but for TextChanged. Each txtScoreN property attaches
        /// the one shared txtScore_TextChanged, which finds its box through sender.
        /// </summary>
        internal virtual NumericTextbox txtScore1
        {
            get
            {
                return this._txtScore1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore1;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore1 = value;
                textbox = this._txtScore1;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Threshold properties wire no handlers. These boxes are disabled and only written by
        /// _FillData.
        /// </summary>
        internal virtual NumericTextbox txtThreshold1
        {
            get
            {
                return this._txtThreshold1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold1 = value;
            }
        }

        internal virtual NumericTextbox txtThreshold7
        {
            get
            {
                return this._txtThreshold7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold7 = value;
            }
        }

        internal virtual NumericTextbox txtScore7
        {
            get
            {
                return this._txtScore7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore7;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore7 = value;
                textbox = this._txtScore7;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold5
        {
            get
            {
                return this._txtThreshold5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold5 = value;
            }
        }

        internal virtual NumericTextbox txtScore5
        {
            get
            {
                return this._txtScore5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore5;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore5 = value;
                textbox = this._txtScore5;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold2
        {
            get
            {
                return this._txtThreshold2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold2 = value;
            }
        }

        internal virtual NumericTextbox txtScore2
        {
            get
            {
                return this._txtScore2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore2;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore2 = value;
                textbox = this._txtScore2;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold8
        {
            get
            {
                return this._txtThreshold8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold8 = value;
            }
        }

        internal virtual NumericTextbox txtScore8
        {
            get
            {
                return this._txtScore8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore8;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore8 = value;
                textbox = this._txtScore8;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold3
        {
            get
            {
                return this._txtThreshold3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold3 = value;
            }
        }

        internal virtual NumericTextbox txtScore3
        {
            get
            {
                return this._txtScore3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore3;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore3 = value;
                textbox = this._txtScore3;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold6
        {
            get
            {
                return this._txtThreshold6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold6 = value;
            }
        }

        internal virtual NumericTextbox txtScore6
        {
            get
            {
                return this._txtScore6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore6;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore6 = value;
                textbox = this._txtScore6;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold4
        {
            get
            {
                return this._txtThreshold4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold4 = value;
            }
        }

        internal virtual NumericTextbox txtScore4
        {
            get
            {
                return this._txtScore4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore4;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore4 = value;
                textbox = this._txtScore4;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold10
        {
            get
            {
                return this._txtThreshold10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold10 = value;
            }
        }

        internal virtual NumericTextbox txtScore10
        {
            get
            {
                return this._txtScore10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore10;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore10 = value;
                textbox = this._txtScore10;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold9
        {
            get
            {
                return this._txtThreshold9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold9 = value;
            }
        }

        internal virtual NumericTextbox txtScore9
        {
            get
            {
                return this._txtScore9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore9;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore9 = value;
                textbox = this._txtScore9;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtNotes
        {
            get
            {
                return this._txtNotes;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNotes = value;
            }
        }

        internal virtual TextBox txtEdited
        {
            get
            {
                return this._txtEdited;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtEdited = value;
            }
        }

        internal virtual TextBox txtEntered
        {
            get
            {
                return this._txtEntered;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtEntered = value;
            }
        }

        /// <summary>
        /// Plain accessor for the validator component. Its ContainerControl is this form, set in
        /// InitializeComponent.
        /// </summary>
        internal virtual Validator validator
        {
            get
            {
                return this._validator;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._validator = value;
            }
        }

        internal virtual Panel Panel1
        {
            get
            {
                return this._Panel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Panel1 = value;
            }
        }

        internal virtual Panel Panel2
        {
            get
            {
                return this._Panel2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Panel2 = value;
            }
        }

        internal virtual Label lbl11
        {
            get
            {
                return this._lbl11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl11 = value;
            }
        }

        internal virtual NumericTextbox txtThreshold11
        {
            get
            {
                return this._txtThreshold11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold11 = value;
            }
        }

        internal virtual NumericTextbox txtScore11
        {
            get
            {
                return this._txtScore11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore11;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore11 = value;
                textbox = this._txtScore11;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual NumericTextbox txtThreshold12
        {
            get
            {
                return this._txtThreshold12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtThreshold12 = value;
            }
        }

        internal virtual NumericTextbox txtScore12
        {
            get
            {
                return this._txtScore12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtScore_TextChanged);
                NumericTextbox textbox = this._txtScore12;
                if (textbox != null)
                {
                    textbox.TextChanged -= value2;
                }
                this._txtScore12 = value;
                textbox = this._txtScore12;
                if (textbox != null)
                {
                    textbox.TextChanged += value2;
                }
            }
        }

        internal virtual Label lbl12
        {
            get
            {
                return this._lbl12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lbl12 = value;
            }
        }

        /// <summary>
        /// Parameterless callback type used for onChange.
        /// </summary>
        public delegate void OnChangeDelegate();

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private OnChangeDelegate _onChange;
        /// <summary>
        /// Optional listener called after each successful save and reload in btnSave_Click. Null
        /// means nobody is notified, and assigning replaces the previous value.
        /// </summary>
        public OnChangeDelegate onChange
        {
            get { return this._onChange; }
            set { this._onChange = value; }
        }

        /// <summary>
        /// Everything here must follow InitializeComponent, since it rewrites the label text and
        /// positions the designer set.
        /// </summary>
        public SafetyScoreEntry()
        {
            this.InitializeComponent();
            // Indexes 0 to 11 are read, so the cached settings must hold at least twelve scores or
            // this throws IndexOutOfRangeException. The mapping is positional: lbl1 takes
            // scores[0], and so on through lbl12 and scores[11].
            CompanySettings.SafetyScore[] scores = CompanySettings.LoadCached().scores;
            // A colon is added to each name. The same "name:" string is measured below, so the
            // width fits the text actually shown.
            this.lbl1.Text = scores[0].name + ":";
            this.lbl2.Text = scores[1].name + ":";
            this.lbl3.Text = scores[2].name + ":";
            this.lbl4.Text = scores[3].name + ":";
            this.lbl5.Text = scores[4].name + ":";
            this.lbl6.Text = scores[5].name + ":";
            this.lbl7.Text = scores[6].name + ":";
            this.lbl8.Text = scores[7].name + ":";
            this.lbl9.Text = scores[8].name + ":";
            this.lbl10.Text = scores[9].name + ":";
            this.lbl11.Text = scores[10].name + ":";
            this.lbl12.Text = scores[11].name + ":";
            // labelWidth becomes the widest rendered "name:" among all cached scores, floored at
            // 64, which is the designer width of lbl4.
            float labelWidth;
            using (Graphics g = this.lbl1.CreateGraphics())
            {
                System.Drawing.Font font = this.lbl1.Font;
                // Measured with lbl1's font. The other row labels get no font of their own in
                // InitializeComponent, so they render with the same inherited font. Every entry in
                // the array is measured, even ones beyond the twelfth.
                labelWidth = (float)Math.Max((double)(from score in (System.Collections.Generic.IEnumerable<CompanySettings.SafetyScore>)scores select g.MeasureString(score.name + ":", font).Width).Max(), 64.0);
            }
            // checked makes any int conversion that overflows throw OverflowException instead of
            // wrapping.
            checked
            {
                // Each shift adds labelWidth minus 64 to a designer value. If the longest label
                // measures 100 px, the extra is 36. The form then widens by 36, the minimum width
                // goes from 358 to 394, Panel1 moves from 12 to 48 and Panel2 from 82 to 118. With
                // labelWidth at the floor of 64, nothing moves.
                this.Width = (int)Math.Round((double)(this.Width + (labelWidth - 64f)));
                this.MinimumSize = new Size((int)Math.Round((double)(358f + (labelWidth - 64f))), this.MinimumSize.Height);
                // Panel1's inputs sit at x 70 inside it, so shifting Panel1 by the same extra
                // keeps them at 82 plus extra, in line with Panel2's score column.
                this.Panel1.Left = (int)Math.Round((double)(12f + (labelWidth - 64f)));
                this.Panel2.Left = (int)Math.Round((double)(82f + (labelWidth - 64f)));
                // Labels at x 12 with this width end at 12 plus labelWidth, which keeps a 6 px gap
                // before Panel2 at 18 plus labelWidth. TextAlign TopRight puts the colons against
                // that gap.
                this.lbl1.Width = (int)Math.Round((double)labelWidth);
                this.lbl2.Width = (int)Math.Round((double)labelWidth);
                this.lbl3.Width = (int)Math.Round((double)labelWidth);
                this.lbl4.Width = (int)Math.Round((double)labelWidth);
                this.lbl5.Width = (int)Math.Round((double)labelWidth);
                this.lbl6.Width = (int)Math.Round((double)labelWidth);
                this.lbl7.Width = (int)Math.Round((double)labelWidth);
                this.lbl8.Width = (int)Math.Round((double)labelWidth);
                this.lbl9.Width = (int)Math.Round((double)labelWidth);
                this.lbl10.Width = (int)Math.Round((double)labelWidth);
                this.lbl11.Width = (int)Math.Round((double)labelWidth);
                this.lbl12.Width = (int)Math.Round((double)labelWidth);
                // Permission is checked once at construction with the current user's function. On
                // denial the form closes as described on UpdatePerPermissions.
                this.UpdatePerPermissions(User.current.GeneratePermissionFunc());
                // The monitor is created with this form after layout, and btnSave_Click signals it
                // with btnSave after each store.
                this._monitor = new SaveMonitor(this, null);
            }
        }

        /// <summary>
        /// Closes the form. Nothing is copied into _score or stored here.
        /// </summary>
        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Starts a blank score for the same contract and customer. _score must already be set by a
        /// Load call, because its contractId is read here. LoadNew disables btnNew until a
        /// LoadById, which follows each successful save.
        /// </summary>
        private void btnNew_Click(object sender, EventArgs e)
        {
            this.LoadNew(this._score.contractId, this._customer);
        }

        /// <summary>
        /// Order matters: validate, then copy edits, then check for changes, then store, then
        /// reload. The reload runs only if Save returns without throwing.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            // On failure, _Validate has already marked the empty boxes and disabled btnSave, so
            // nothing else happens.
            if (this._Validate())
            {
                try
                {
                    // Writes the controls into _score itself, so _score holds the edits even when
                    // the save below is skipped or throws.
                    this._GetUserEdits();
                    // Only records with an id above 0 are compared, against a fresh SafetyScore
                    // built from the same id. A record with id 0 or below always goes to Save.
                    // When they compare equal, the user is told and nothing is stored.
                    if (this._score.id > 0 && this._score.IsEqualTo(new SafetyScore(this._score.id)))
                    {
                        MyProject.Forms.MessageInformation.ShowDialog("Unsaved", "There are no changes to save.");
                    }
                    else
                    {
                        // Stores with the current user's name and the form's customer.
                        this._score.Save(User.current.username, this._customer);
                        this._monitor.SignalSave(this.btnSave);
                        // Reloads by the score's id with the same customer, so the controls show
                        // the stored record. This also re-enables btnNew.
                        this.LoadById(this._score.id, this._customer);
                        // Listeners are told only after both the save and the reload completed. An
                        // exception in either jumps to the catch and skips this call.
                        if (this.onChange != null)
                        {
                            this.onChange();
                        }
                    }
                }
                catch (Exception ex)
                {
                    // SetProjectError and ClearProjectError keep the Visual Basic Err state in
                    // step with the caught exception. The message text and the exception go to
                    // HandleException.
                    ProjectData.SetProjectError(ex);
                    Exception exception = ex;
                    this.HandleException("Error saving safety score.", exception);
                    ProjectData.ClearProjectError();
                }
            }
        }

        /// <summary>
        /// Shared handler for all twelve score boxes. It marks the changed box "required" when its
        /// text is empty and clears the mark otherwise, then enables btnSave only if no box is
        /// marked. Any text, even a single space, counts as filled; only a zero-length string is
        /// flagged.
        /// </summary>
        private void txtScore_TextChanged(object sender, EventArgs e)
        {
            NumericTextbox textbox = (NumericTextbox)sender;
            this.validator.SetError(textbox, textbox.Text.Length > 0 ? null : "required");
            // HasErrors covers every box, so clearing one box's mark leaves Save disabled while
            // another box is still marked.
            this.btnSave.Enabled = !this.validator.HasErrors();
        }

        /// <summary>
        /// Loads a stored score and takes the customer from the score itself. The two-argument
        /// overload lets the caller supply the customer instead.
        /// </summary>
        public void LoadById(int scoreId)
        {
            this._score = new SafetyScore(scoreId);
            this._customer = this._score.customer;
            this._FillData();
            // btnNew is usable while a stored record is shown; LoadNew turns it off.
            this.btnNew.Enabled = true;
        }

        /// <summary>
        /// Same as the one-argument overload, but keeps the caller's customer. That customer
        /// decides the threshold column in _FillData and is passed to Save.
        /// </summary>
        public void LoadById(int scoreId, Customer customer)
        {
            this._customer = customer;
            this._score = new SafetyScore(scoreId);
            this._FillData();
            this.btnNew.Enabled = true;
        }

        /// <summary>
        /// Starts an unsaved score tied to contractId. Every other field comes from SafetyScore's
        /// parameterless constructor, and _FillData shows it as is.
        /// </summary>
        public void LoadNew(int contractId, Customer customer)
        {
            this._customer = customer;
            this._score = new SafetyScore();
            this._score.contractId = contractId;
            this._FillData();
            this.btnNew.Enabled = false;
        }

        /// <summary>
        /// Closes the form when permFunc denies "Safety Score Entry/Edit". If the window handle
        /// does not exist yet, Close is deferred by subscribing to Shown, so the form closes when
        /// it first appears.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            if (!permFunc("Safety Score Entry/Edit"))
            {
                if (IsHandleCreated) Close(); else Shown += (s, e) => Close();
            }
        }

        /// <summary>
        /// _customer and _score must both be set before this runs; each Load method sets them
        /// first. It writes the thresholds first, then the record fields.
        /// </summary>
        private void _FillData()
        {
            // Settings are read again here rather than kept from the constructor, so at least
            // twelve entries are needed here as well.
            CompanySettings.SafetyScore[] scores = CompanySettings.LoadCached().scores;
            // Columns are chosen in priority order: passengerCarrier, then hasmat, then general. A
            // customer flagged both passengerCarrier and hasmat sees the passenger thresholds.
            if (this._customer.passengerCarrier)
            {
                this.txtThreshold1.Value = scores[0].passenger;
                this.txtThreshold2.Value = scores[1].passenger;
                this.txtThreshold3.Value = scores[2].passenger;
                this.txtThreshold4.Value = scores[3].passenger;
                this.txtThreshold5.Value = scores[4].passenger;
                this.txtThreshold6.Value = scores[5].passenger;
                this.txtThreshold7.Value = scores[6].passenger;
                this.txtThreshold8.Value = scores[7].passenger;
                this.txtThreshold9.Value = scores[8].passenger;
                this.txtThreshold10.Value = scores[9].passenger;
                this.txtThreshold11.Value = scores[10].passenger;
                this.txtThreshold12.Value = scores[11].passenger;
            }
            else if (this._customer.hasmat)
            {
                // Only customers that are not passenger carriers but are flagged hasmat reach the
                // hazmat column.
                this.txtThreshold1.Value = scores[0].hazmat;
                this.txtThreshold2.Value = scores[1].hazmat;
                this.txtThreshold3.Value = scores[2].hazmat;
                this.txtThreshold4.Value = scores[3].hazmat;
                this.txtThreshold5.Value = scores[4].hazmat;
                this.txtThreshold6.Value = scores[5].hazmat;
                this.txtThreshold7.Value = scores[6].hazmat;
                this.txtThreshold8.Value = scores[7].hazmat;
                this.txtThreshold9.Value = scores[8].hazmat;
                this.txtThreshold10.Value = scores[9].hazmat;
                this.txtThreshold11.Value = scores[10].hazmat;
                this.txtThreshold12.Value = scores[11].hazmat;
            }
            else
            {
                // Any customer with neither flag gets the general column.
                this.txtThreshold1.Value = scores[0].general;
                this.txtThreshold2.Value = scores[1].general;
                this.txtThreshold3.Value = scores[2].general;
                this.txtThreshold4.Value = scores[3].general;
                this.txtThreshold5.Value = scores[4].general;
                this.txtThreshold6.Value = scores[5].general;
                this.txtThreshold7.Value = scores[6].general;
                this.txtThreshold8.Value = scores[7].general;
                this.txtThreshold9.Value = scores[8].general;
                this.txtThreshold10.Value = scores[9].general;
                this.txtThreshold11.Value = scores[10].general;
                this.txtThreshold12.Value = scores[11].general;
            }

            // Copies each field to its control by number, with txtScoreN taking scoreN, the same
            // pairing _GetUserEdits reverses.
            SafetyScore safetyScore = this._score;
            // For a new record, the ids shown are whatever the parameterless constructor left,
            // apart from contractId, which LoadNew set.
            this.txtScoreID.Text = Conversions.ToString(safetyScore.id);
            this.txtContractID.Text = Conversions.ToString(safetyScore.contractId);
            this.dtDate.Value = safetyScore.scoreDate.Clip();
            this.txtScore1.Value = safetyScore.score1;
            this.txtScore2.Value = safetyScore.score2;
            this.txtScore3.Value = safetyScore.score3;
            this.txtScore4.Value = safetyScore.score4;
            this.txtScore5.Value = safetyScore.score5;
            this.txtScore6.Value = safetyScore.score6;
            this.txtScore7.Value = safetyScore.score7;
            this.txtScore8.Value = safetyScore.score8;
            this.txtScore9.Value = safetyScore.score9;
            this.txtScore10.Value = safetyScore.score10;
            this.txtScore11.Value = safetyScore.score11;
            this.txtScore12.Value = safetyScore.score12;
            this.txtNotes.Text = safetyScore.notes;
            // Stamps are shown as "user - date" text. Only _FillData writes them, and Save
            // receives whatever the record already held.
            this.txtEntered.Text = safetyScore.enteredBy + " - " + Conversions.ToString(safetyScore.enteredDate);
            this.txtEdited.Text = safetyScore.editedBy + " - " + Conversions.ToString(safetyScore.editedDate);
        }

        /// <summary>
        /// Reverse of _FillData for the editable fields only: date, the twelve scores and notes.
        /// Id, contract and stamps stay as loaded. Scores are read from each box's Text, not its
        /// Value, each through JR.GetValue.
        /// </summary>
        private void _GetUserEdits()
        {
            SafetyScore safetyScore = this._score;
            safetyScore.scoreDate = this.dtDate.Value.Unclip();
            safetyScore.score1 = JR.GetValue(this.txtScore1.Text);
            safetyScore.score2 = JR.GetValue(this.txtScore2.Text);
            safetyScore.score3 = JR.GetValue(this.txtScore3.Text);
            safetyScore.score4 = JR.GetValue(this.txtScore4.Text);
            safetyScore.score5 = JR.GetValue(this.txtScore5.Text);
            safetyScore.score6 = JR.GetValue(this.txtScore6.Text);
            safetyScore.score7 = JR.GetValue(this.txtScore7.Text);
            safetyScore.score8 = JR.GetValue(this.txtScore8.Text);
            safetyScore.score9 = JR.GetValue(this.txtScore9.Text);
            safetyScore.score10 = JR.GetValue(this.txtScore10.Text);
            safetyScore.score11 = JR.GetValue(this.txtScore11.Text);
            safetyScore.score12 = JR.GetValue(this.txtScore12.Text);
            safetyScore.notes = this.txtNotes.Text;
        }

        /// <summary>
        /// Rebuilds the errors from scratch with Clear, so marks from earlier TextChanged events do
        /// not linger, then flags every empty score box. Date and notes are not checked. It returns
        /// true, and leaves btnSave enabled, only when no box is flagged.
        /// </summary>
        private bool _Validate()
        {
            this.validator.Clear();
            if (this.txtScore1.Text.Length == 0) this.validator.SetError(this.txtScore1, "required");
            if (this.txtScore2.Text.Length == 0) this.validator.SetError(this.txtScore2, "required");
            if (this.txtScore3.Text.Length == 0) this.validator.SetError(this.txtScore3, "required");
            if (this.txtScore4.Text.Length == 0) this.validator.SetError(this.txtScore4, "required");
            if (this.txtScore5.Text.Length == 0) this.validator.SetError(this.txtScore5, "required");
            if (this.txtScore6.Text.Length == 0) this.validator.SetError(this.txtScore6, "required");
            if (this.txtScore7.Text.Length == 0) this.validator.SetError(this.txtScore7, "required");
            if (this.txtScore8.Text.Length == 0) this.validator.SetError(this.txtScore8, "required");
            if (this.txtScore9.Text.Length == 0) this.validator.SetError(this.txtScore9, "required");
            if (this.txtScore10.Text.Length == 0) this.validator.SetError(this.txtScore10, "required");
            if (this.txtScore11.Text.Length == 0) this.validator.SetError(this.txtScore11, "required");
            if (this.txtScore12.Text.Length == 0) this.validator.SetError(this.txtScore12, "required");
            this.btnSave.Enabled = this.validator.HasErrors() == false;
            return this.validator.HasErrors() == false;
        }

        /// <summary>
        /// Decides the threshold column and is passed to Save. Every Load method sets it.
        /// </summary>
        private Customer _customer;
        /// <summary>
        /// The record being edited. btnNew_Click and btnSave_Click read it, so it stays null until
        /// a Load method runs.
        /// </summary>
        private SafetyScore _score;
        /// <summary>
        /// Created in the constructor and signalled with btnSave after each store.
        /// </summary>
        private SaveMonitor _monitor;
    }
}
