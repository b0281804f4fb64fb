/*
 * Hosts a RichTextBox under a toolbar and a context menu, and turns their clicks into formatting
 * changes on the current selection, mostly by sending rich edit messages that carry CHARFORMAT and
 * PARAFORMAT structures through SendMessage. Control flows from each button or drop-down handler
 * into the control, then back through doc_SelectionChanged, which reads the selection's formatting
 * and resets the check states and drop-down text. The toggle handlers, such as bold, choose on or
 * off from their button's current Checked state, so they rely on that refresh having run. Images
 * are inserted as hex-encoded metafile bytes inside an RTF picture group, and Print renders a
 * character range onto a printer page and reports where the next page should start.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;

namespace GUI
{
    [DesignerGenerated()]
    public class DocumentEditor : UserControl
    {

        //DocumentEditor overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes base.Dispose run even if disposing the component container
            // throws.
            try
            {
                // Components are released only when called through Dispose() rather than from a
                // finalizer, where disposing is false, and only if the container was created.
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

        /// <summary>
        /// There is one SendMessage overload for each lParam type, and each passes its struct by
        /// reference so the control can read it or, for the get messages, fill it in. The HandleRef
        /// forms keep the RichTextBox reachable until the call returns.
        /// </summary>
        [DllImport("user32", CharSet = CharSet.Auto)]
        private static extern int SendMessage(HandleRef hWnd, int msg, int wParam, ref CHARFORMAT lparam);
        /// <summary>
        /// This overload takes a raw IntPtr and is used only by Print, with doc.Handle.
        /// </summary>
        [DllImport("user32", CharSet = CharSet.Auto)]
        private static extern int SendMessage(IntPtr hWnd, int msg, int wParam, ref FORMATRANGE lparam);
        [DllImport("user32", CharSet = CharSet.Auto)]
        private static extern int SendMessage(HandleRef hWnd, int msg, int wParam, ref PARAFORMAT lparam);
        [DllImport("user32", CharSet = CharSet.Auto)]
        private static extern int SendMessage(HandleRef hWnd, int msg, int wParam, ref int lparam);
        /// <summary>
        /// Converts an enhanced metafile handle into Windows metafile bytes. _CreateMetafile calls
        /// it twice, first with a null buffer to learn the required size and then to fill the
        /// buffer.
        /// </summary>
        [DllImport("gdiplus.dll")]
        private static extern uint GdipEmfToWmfBits(IntPtr hEmf, uint bufferSize, byte[] buffer, int mappingMode, int flags);
        /// <summary>
        /// Frees the enhanced metafile handle taken from Metafile.GetHenhmetafile, which the
        /// Metafile object no longer owns.
        /// </summary>
        [DllImport("gdi32.dll")]
        private static extern bool DeleteEnhMetaFile(IntPtr hemf);

        private RichTextBox _doc;
        /// <summary>
        /// The setter unhooks SelectionChanged from the previous control before hooking the new
        /// one, so reassigning never leaves a duplicate handler or a handler on a discarded
        /// control. Every wrapped property below follows the same pattern for its own event, which
        /// is how the assignments in InitializeComponent wire the handlers.
        /// </summary>
        internal virtual RichTextBox doc
        {
            get { return _doc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_doc != null) _doc.SelectionChanged -= doc_SelectionChanged;
                _doc = value;
                if (_doc != null) _doc.SelectionChanged += doc_SelectionChanged;
            }
        }
        internal virtual ColorDialog dlgColor { get; set; }
        internal virtual ToolStrip ToolStrip1 { get; set; }
        private ToolStripButton _btnAlignCenter;
        internal virtual ToolStripButton btnAlignCenter
        {
            get { return _btnAlignCenter; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnAlignCenter != null) _btnAlignCenter.Click -= btnAlignCenter_Click;
                _btnAlignCenter = value;
                if (_btnAlignCenter != null) _btnAlignCenter.Click += btnAlignCenter_Click;
            }
        }
        private ToolStripButton _btnAlignLeft;
        internal virtual ToolStripButton btnAlignLeft
        {
            get { return _btnAlignLeft; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnAlignLeft != null) _btnAlignLeft.Click -= btnAlignLeft_Click;
                _btnAlignLeft = value;
                if (_btnAlignLeft != null) _btnAlignLeft.Click += btnAlignLeft_Click;
            }
        }
        private ToolStripButton _btnAlignRight;
        internal virtual ToolStripButton btnAlignRight
        {
            get { return _btnAlignRight; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnAlignRight != null) _btnAlignRight.Click -= btnAlignRight_Click;
                _btnAlignRight = value;
                if (_btnAlignRight != null) _btnAlignRight.Click += btnAlignRight_Click;
            }
        }
        private ToolStripButton _btnBold;
        internal virtual ToolStripButton btnBold
        {
            get { return _btnBold; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnBold != null) _btnBold.Click -= btnBold_Click;
                _btnBold = value;
                if (_btnBold != null) _btnBold.Click += btnBold_Click;
            }
        }
        private ToolStripButton _btnBullets;
        internal virtual ToolStripButton btnBullets
        {
            get { return _btnBullets; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnBullets != null) _btnBullets.Click -= btnBullets_Click;
                _btnBullets = value;
                if (_btnBullets != null) _btnBullets.Click += btnBullets_Click;
            }
        }
        private ToolStripButton _btnHighlightColor;
        internal virtual ToolStripButton btnHighlightColor
        {
            get { return _btnHighlightColor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnHighlightColor != null) _btnHighlightColor.Click -= btnHighlightColor_Click;
                _btnHighlightColor = value;
                if (_btnHighlightColor != null) _btnHighlightColor.Click += btnHighlightColor_Click;
            }
        }
        private ToolStripButton _btnIndent;
        internal virtual ToolStripButton btnIndent
        {
            get { return _btnIndent; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnIndent != null) _btnIndent.Click -= btnIndent_Click;
                _btnIndent = value;
                if (_btnIndent != null) _btnIndent.Click += btnIndent_Click;
            }
        }
        private ToolStripButton _btnInsertImage;
        internal virtual ToolStripButton btnInsertImage
        {
            get { return _btnInsertImage; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnInsertImage != null) _btnInsertImage.Click -= btnInsertImage_Click;
                _btnInsertImage = value;
                if (_btnInsertImage != null) _btnInsertImage.Click += btnInsertImage_Click;
            }
        }
        private ToolStripButton _btnItalic;
        internal virtual ToolStripButton btnItalic
        {
            get { return _btnItalic; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnItalic != null) _btnItalic.Click -= btnItalic_Click;
                _btnItalic = value;
                if (_btnItalic != null) _btnItalic.Click += btnItalic_Click;
            }
        }
        private ToolStripButton _btnOutdent;
        internal virtual ToolStripButton btnOutdent
        {
            get { return _btnOutdent; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnOutdent != null) _btnOutdent.Click -= btnOutdent_Click;
                _btnOutdent = value;
                if (_btnOutdent != null) _btnOutdent.Click += btnOutdent_Click;
            }
        }
        private ToolStripButton _btnRedo;
        internal virtual ToolStripButton btnRedo
        {
            get { return _btnRedo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnRedo != null) _btnRedo.Click -= btnRedo_Click;
                _btnRedo = value;
                if (_btnRedo != null) _btnRedo.Click += btnRedo_Click;
            }
        }
        private ToolStripButton _btnTextColor;
        internal virtual ToolStripButton btnTextColor
        {
            get { return _btnTextColor; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnTextColor != null) _btnTextColor.Click -= btnTextColor_Click;
                _btnTextColor = value;
                if (_btnTextColor != null) _btnTextColor.Click += btnTextColor_Click;
            }
        }
        private ToolStripButton _btnUnderline;
        internal virtual ToolStripButton btnUnderline
        {
            get { return _btnUnderline; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnUnderline != null) _btnUnderline.Click -= btnUnderline_Click;
                _btnUnderline = value;
                if (_btnUnderline != null) _btnUnderline.Click += btnUnderline_Click;
            }
        }
        private ToolStripButton _btnUndo;
        internal virtual ToolStripButton btnUndo
        {
            get { return _btnUndo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnUndo != null) _btnUndo.Click -= btnUndo_Click;
                _btnUndo = value;
                if (_btnUndo != null) _btnUndo.Click += btnUndo_Click;
            }
        }
        private ToolStripComboBox _ddlFontFace;
        internal virtual ToolStripComboBox ddlFontFace
        {
            get { return _ddlFontFace; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ddlFontFace != null) _ddlFontFace.SelectedIndexChanged -= ddlFontFace_SelectedIndexChanged;
                _ddlFontFace = value;
                if (_ddlFontFace != null) _ddlFontFace.SelectedIndexChanged += ddlFontFace_SelectedIndexChanged;
            }
        }
        private ToolStripComboBox _ddlFontSize;
        internal virtual ToolStripComboBox ddlFontSize
        {
            get { return _ddlFontSize; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ddlFontSize != null) _ddlFontSize.SelectedIndexChanged -= ddlFontSize_SelectedIndexChanged;
                _ddlFontSize = value;
                if (_ddlFontSize != null) _ddlFontSize.SelectedIndexChanged += ddlFontSize_SelectedIndexChanged;
            }
        }
        private ContextMenuStrip _mnuContext;
        /// <summary>
        /// Its Opening handler re-evaluates which items are enabled each time the menu is about to
        /// show.
        /// </summary>
        internal virtual ContextMenuStrip mnuContext
        {
            get { return _mnuContext; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuContext != null) _mnuContext.Opening -= mnuContext_Opening;
                _mnuContext = value;
                if (_mnuContext != null) _mnuContext.Opening += mnuContext_Opening;
            }
        }
        private ToolStripMenuItem _mnuContext_Copy;
        internal virtual ToolStripMenuItem mnuContext_Copy
        {
            get { return _mnuContext_Copy; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuContext_Copy != null) _mnuContext_Copy.Click -= mnuContext_Copy_Click;
                _mnuContext_Copy = value;
                if (_mnuContext_Copy != null) _mnuContext_Copy.Click += mnuContext_Copy_Click;
            }
        }
        private ToolStripMenuItem _mnuContext_Cut;
        internal virtual ToolStripMenuItem mnuContext_Cut
        {
            get { return _mnuContext_Cut; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuContext_Cut != null) _mnuContext_Cut.Click -= mnuContext_Cut_Click;
                _mnuContext_Cut = value;
                if (_mnuContext_Cut != null) _mnuContext_Cut.Click += mnuContext_Cut_Click;
            }
        }
        private ToolStripMenuItem _mnuContext_Paste;
        internal virtual ToolStripMenuItem mnuContext_Paste
        {
            get { return _mnuContext_Paste; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuContext_Paste != null) _mnuContext_Paste.Click -= mnuContext_Paste_Click;
                _mnuContext_Paste = value;
                if (_mnuContext_Paste != null) _mnuContext_Paste.Click += mnuContext_Paste_Click;
            }
        }
        internal virtual ToolStripSeparator ToolStripSeparator1 { get; set; }
        internal virtual ToolStripSeparator ToolStripSeparator2 { get; set; }
        internal virtual ToolStripSeparator ToolStripSeparator4 { get; set; }
        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DocumentEditor));
            doc = new RichTextBox();
            mnuContext = new ContextMenuStrip(components);
            mnuContext_Cut = new ToolStripMenuItem();
            mnuContext_Copy = new ToolStripMenuItem();
            mnuContext_Paste = new ToolStripMenuItem();
            ToolStrip1 = new ToolStrip();
            ddlFontFace = new ToolStripComboBox();
            ddlFontSize = new ToolStripComboBox();
            btnBold = new ToolStripButton();
            btnItalic = new ToolStripButton();
            btnUnderline = new ToolStripButton();
            btnTextColor = new ToolStripButton();
            btnHighlightColor = new ToolStripButton();
            ToolStripSeparator1 = new ToolStripSeparator();
            btnAlignLeft = new ToolStripButton();
            btnAlignCenter = new ToolStripButton();
            btnAlignRight = new ToolStripButton();
            btnOutdent = new ToolStripButton();
            btnIndent = new ToolStripButton();
            btnBullets = new ToolStripButton();
            ToolStripSeparator4 = new ToolStripSeparator();
            btnInsertImage = new ToolStripButton();
            dlgColor = new ColorDialog();
            ToolStripSeparator2 = new ToolStripSeparator();
            btnUndo = new ToolStripButton();
            btnRedo = new ToolStripButton();
            mnuContext.SuspendLayout();
            ToolStrip1.SuspendLayout();
            SuspendLayout();
            // 
            // doc
            // 
            doc.AcceptsTab = true;
            doc.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            doc.BulletIndent = 16;
            doc.ContextMenuStrip = mnuContext;
            doc.Location = new Point(0, 25);
            doc.Margin = new Padding(0);
            doc.Name = "doc";
            doc.Size = new Size(685, 296);
            doc.TabIndex = 10;
            doc.Text = "";
            // 
            // mnuContext
            // 
            mnuContext.Items.AddRange(new ToolStripItem[] { mnuContext_Cut, mnuContext_Copy, mnuContext_Paste });
            mnuContext.Name = "ContextMenuStrip1";
            mnuContext.Size = new Size(103, 70);
            // 
            // mnuContext_Cut
            // 
            mnuContext_Cut.Name = "mnuContext_Cut";
            mnuContext_Cut.Size = new Size(102, 22);
            mnuContext_Cut.Text = "Cut";
            // 
            // mnuContext_Copy
            // 
            mnuContext_Copy.Name = "mnuContext_Copy";
            mnuContext_Copy.Size = new Size(102, 22);
            mnuContext_Copy.Text = "Copy";
            // 
            // mnuContext_Paste
            // 
            mnuContext_Paste.Name = "mnuContext_Paste";
            mnuContext_Paste.Size = new Size(102, 22);
            mnuContext_Paste.Text = "Paste";
            // 
            // ToolStrip1
            // 
            ToolStrip1.GripStyle = ToolStripGripStyle.Hidden;
            ToolStrip1.Items.AddRange(new ToolStripItem[] { ddlFontFace, ddlFontSize, btnBold, btnItalic, btnUnderline, btnTextColor, btnHighlightColor, ToolStripSeparator1, btnAlignLeft, btnAlignCenter, btnAlignRight, btnOutdent, btnIndent, btnBullets, ToolStripSeparator4, btnInsertImage, ToolStripSeparator2, btnUndo, btnRedo });
            ToolStrip1.Location = new Point(0, 0);
            ToolStrip1.Name = "ToolStrip1";
            ToolStrip1.RenderMode = ToolStripRenderMode.System;
            ToolStrip1.Size = new Size(685, 25);
            ToolStrip1.TabIndex = 1;
            ToolStrip1.Text = "ToolStrip1";
            // 
            // ddlFontFace
            // 
            ddlFontFace.FlatStyle = FlatStyle.Standard;
            ddlFontFace.Name = "ddlFontFace";
            ddlFontFace.Size = new Size(150, 25);
            // 
            // ddlFontSize
            // 
            ddlFontSize.AutoSize = false;
            ddlFontSize.DropDownWidth = 50;
            ddlFontSize.FlatStyle = FlatStyle.Standard;
            ddlFontSize.Items.AddRange(new object[] { "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72" });
            ddlFontSize.Name = "ddlFontSize";
            ddlFontSize.Overflow = ToolStripItemOverflow.Never;
            ddlFontSize.Size = new Size(50, 23);
            // 
            // btnBold
            // 
            btnBold.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnBold.Image = (Image)resources.GetObject("btnBold.Image");
            btnBold.ImageTransparentColor = Color.Magenta;
            btnBold.Name = "btnBold";
            btnBold.Size = new Size(23, 22);
            btnBold.Text = "Bold";
            // 
            // btnItalic
            // 
            btnItalic.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnItalic.Image = (Image)resources.GetObject("btnItalic.Image");
            btnItalic.ImageTransparentColor = Color.Magenta;
            btnItalic.Name = "btnItalic";
            btnItalic.Size = new Size(23, 22);
            btnItalic.Text = "Italic";
            // 
            // btnUnderline
            // 
            btnUnderline.DisplayStyle = ToolStripItemDisplayStyle.Text;
            btnUnderline.Font = new Font("Times New Roman", 9.0f, FontStyle.Bold | FontStyle.Underline, GraphicsUnit.Point, (byte)0);
            btnUnderline.Image = (Image)resources.GetObject("btnUnderline.Image");
            btnUnderline.ImageTransparentColor = Color.Magenta;
            btnUnderline.Name = "btnUnderline";
            btnUnderline.Size = new Size(23, 22);
            btnUnderline.Text = "U";
            btnUnderline.ToolTipText = "Underline";
            // 
            // btnTextColor
            // 
            btnTextColor.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnTextColor.Image = (Image)resources.GetObject("btnTextColor.Image");
            btnTextColor.ImageTransparentColor = Color.Magenta;
            btnTextColor.Name = "btnTextColor";
            btnTextColor.Size = new Size(23, 22);
            btnTextColor.Text = "Text Color";
            // 
            // btnHighlightColor
            // 
            btnHighlightColor.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnHighlightColor.Image = (Image)resources.GetObject("btnHighlightColor.Image");
            btnHighlightColor.ImageTransparentColor = Color.Magenta;
            btnHighlightColor.Name = "btnHighlightColor";
            btnHighlightColor.Size = new Size(23, 22);
            btnHighlightColor.Text = "Highlight Color";
            // 
            // ToolStripSeparator1
            // 
            ToolStripSeparator1.Name = "ToolStripSeparator1";
            ToolStripSeparator1.Size = new Size(6, 25);
            // 
            // btnAlignLeft
            // 
            btnAlignLeft.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnAlignLeft.Image = (Image)resources.GetObject("btnAlignLeft.Image");
            btnAlignLeft.ImageTransparentColor = Color.Magenta;
            btnAlignLeft.Name = "btnAlignLeft";
            btnAlignLeft.Size = new Size(23, 22);
            btnAlignLeft.Text = "Left Align";
            // 
            // btnAlignCenter
            // 
            btnAlignCenter.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnAlignCenter.Image = (Image)resources.GetObject("btnAlignCenter.Image");
            btnAlignCenter.ImageTransparentColor = Color.Magenta;
            btnAlignCenter.Name = "btnAlignCenter";
            btnAlignCenter.Size = new Size(23, 22);
            btnAlignCenter.Text = "Center Align";
            // 
            // btnAlignRight
            // 
            btnAlignRight.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnAlignRight.Image = (Image)resources.GetObject("btnAlignRight.Image");
            btnAlignRight.ImageTransparentColor = Color.Magenta;
            btnAlignRight.Name = "btnAlignRight";
            btnAlignRight.Size = new Size(23, 22);
            btnAlignRight.Text = "Right Align";
            // 
            // btnOutdent
            // 
            btnOutdent.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnOutdent.Image = (Image)resources.GetObject("btnOutdent.Image");
            btnOutdent.ImageTransparentColor = Color.Magenta;
            btnOutdent.Name = "btnOutdent";
            btnOutdent.Size = new Size(23, 22);
            btnOutdent.Text = "Outdent";
            // 
            // btnIndent
            // 
            btnIndent.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnIndent.Image = (Image)resources.GetObject("btnIndent.Image");
            btnIndent.ImageTransparentColor = Color.Magenta;
            btnIndent.Name = "btnIndent";
            btnIndent.Size = new Size(23, 22);
            btnIndent.Text = "Indent";
            // 
            // btnBullets
            // 
            btnBullets.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnBullets.Image = (Image)resources.GetObject("btnBullets.Image");
            btnBullets.ImageTransparentColor = Color.Magenta;
            btnBullets.Name = "btnBullets";
            btnBullets.Size = new Size(23, 22);
            btnBullets.Text = "Bullets";
            // 
            // ToolStripSeparator4
            // 
            ToolStripSeparator4.Name = "ToolStripSeparator4";
            ToolStripSeparator4.Size = new Size(6, 25);
            // 
            // btnInsertImage
            // 
            btnInsertImage.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnInsertImage.Image = (Image)resources.GetObject("btnInsertImage.Image");
            btnInsertImage.ImageTransparentColor = Color.Magenta;
            btnInsertImage.Name = "btnInsertImage";
            btnInsertImage.Size = new Size(23, 22);
            btnInsertImage.Text = "Insert Image";
            // 
            // dlgColor
            // 
            dlgColor.SolidColorOnly = true;
            // 
            // ToolStripSeparator2
            // 
            ToolStripSeparator2.Name = "ToolStripSeparator2";
            ToolStripSeparator2.Size = new Size(6, 25);
            // 
            // btnUndo
            // 
            btnUndo.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnUndo.Image = (Image)resources.GetObject("btnUndo.Image");
            btnUndo.ImageTransparentColor = Color.Magenta;
            btnUndo.Name = "btnUndo";
            btnUndo.Size = new Size(23, 22);
            btnUndo.Text = "ToolStripButton1";
            // 
            // btnRedo
            // 
            btnRedo.DisplayStyle = ToolStripItemDisplayStyle.Image;
            btnRedo.Image = (Image)resources.GetObject("btnRedo.Image");
            btnRedo.ImageTransparentColor = Color.Magenta;
            btnRedo.Name = "btnRedo";
            btnRedo.Size = new Size(23, 22);
            btnRedo.Text = "ToolStripButton2";
            // 
            // DocumentEditor
            // 
            AutoScaleMode = AutoScaleMode.None;
            BackColor = SystemColors.Control;
            BorderStyle = BorderStyle.FixedSingle;
            Controls.Add(ToolStrip1);
            Controls.Add(doc);
            Name = "DocumentEditor";
            Size = new Size(685, 321);
            mnuContext.ResumeLayout(false);
            ToolStrip1.ResumeLayout(false);
            ToolStrip1.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }

        #region Consts/Enums/Structs

        /// <summary>
        /// Message identifiers for the rich edit control, passed as msg to SendMessage.
        /// </summary>
        private const int EM_CANPASTE = 1074;
        private const int EM_FORMATRANGE = 1081;
        private const int EM_GETCHARFORMAT = 1082;
        private const int EM_GETPARAFORMAT = 1085;
        private const int EM_INSERTIMAGE = 1338;
        private const int EM_SETCHARFORMAT = 1092;
        private const int EM_SETPARAFORMAT = 1095;
        /// <summary>
        /// CFM_* bits go in dwMask to say which CHARFORMAT fields the message uses. For the effect
        /// bits, the same value is set in dwEffects to turn the effect on, or left clear to turn it
        /// off.
        /// </summary>
        private const int CFM_BOLD = 0x1;
        private const int CFM_COLOR = 0x40000000;
        private const int CFM_FACE = 0x20000000;
        private const int CFM_ITALIC = 0x2;
        /// <summary>
        /// Declared as long because 0x80000000 does not fit in a signed int. It is cast to uint
        /// wherever it is assigned to or tested against dwMask.
        /// </summary>
        private const long CFM_SIZE = 0x80000000L;
        private const int CFM_UNDERLINE = 0x4;
        /// <summary>
        /// Mapping mode passed to GdipEmfToWmfBits. It matches the 8 in the \wmetafile8 control
        /// word written by btnInsertImage_Click.
        /// </summary>
        private const int MM_ANISOTROPIC = 8;
        /// <summary>
        /// PFA values are written to wAlignment by the alignment handlers and compared against it
        /// in doc_SelectionChanged.
        /// </summary>
        private const int PFA_LEFT = 1;
        private const int PFA_RIGHT = 2;
        private const int PFA_CENTER = 3;
        private const int PFM_ALIGNMENT = 8;
        /// <summary>
        /// Value for wNumbering that turns bullets on; zero turns numbering off.
        /// </summary>
        private const int PFN_BULLET = 1;
        private const int PFM_NUMBERING = 32;
        private const int PFM_NUMBERINGSTART = 32768;
        private const int PFM_NUMBERINGTAB = 16384;
        private const int PFM_STARTINDENT = 1;
        /// <summary>
        /// Declared as uint because the value exceeds int range. With this bit in the mask, the
        /// control reads dxStartIndent as a change relative to the current indent rather than as an
        /// absolute indent.
        /// </summary>
        private const uint PFM_OFFSETINDENT = 2147483648U;
        private const int PFM_TABSTOPS = 16;
        /// <summary>
        /// As wParam, this makes EM_SETCHARFORMAT and EM_GETCHARFORMAT act on the current
        /// selection.
        /// </summary>
        private const int SCF_SELECTION = 1;

        /// <summary>
        /// Field order and sizes must match the native structure, because it is passed by reference
        /// to the control. cbSize is taken from Marshal.SizeOf and tells the control how many bytes
        /// it receives, so adding, removing or reordering fields changes what the control reads.
        /// </summary>
        private struct CHARFORMAT
        {
            public int cbSize;
            public uint dwMask;
            public uint dwEffects;
            public int yHeight;
            public int yOffset;
            public int crTextColor;
            public byte bCharSet;
            public byte bPitchAndFamily;
            /// <summary>
            /// Fixed 32-byte face name buffer. ddlFontFace_SelectedIndexChanged writes at most 31
            /// bytes into it, so a zero byte always remains at the end.
            /// </summary>
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = 32)]
            public byte[] szFaceName;
            public short wWeight;
            public short sSpacing;
            public int crBackColor;
            public int LCID;
            public uint dwReserved;
            public short sStyle;
            public short wKerning;
            public byte bUnderlineType;
            public byte bAnimation;
            public byte bRevAuthor;
        }

        private struct CHARRANGE
        {
            public int cpMin;
            public int cpMax;
        }

        /// <summary>
        /// rc is the area to render into and rcPage is the whole page, both in twips. Print fills
        /// them from the margin bounds and page bounds of the print event.
        /// </summary>
        private struct FORMATRANGE
        {
            public IntPtr hdc;
            public IntPtr hdcTarget;
            public RECT rc;
            public RECT rcPage;
            public CHARRANGE chrg;
        }

        /// <summary>
        /// Like CHARFORMAT, this must keep the native field order, because cbSize from
        /// Marshal.SizeOf tells the control which fields are present. rgxTabs is marshalled as a
        /// fixed array of 32 ints.
        /// </summary>
        private struct PARAFORMAT
        {
            public int cbSize;
            public uint dwMask;
            public ushort wNumbering;
            public ushort wEffects;
            public int dxStartIndent;
            public int dxRightIndent;
            public int dxOffset;
            public ushort wAlignment;
            public short cTabCount;
            [MarshalAs(UnmanagedType.ByValArray, SizeConst = 32)]
            public int[] rgxTabs;
            public int dySpaceBefore;
            public int dySpaceAfter;
            public int dyLineSpacing;
            public short sStyle;
            public byte bLineSpacingRule;
            public byte bOutlineLevel;
            public ushort wShadingWeight;
            public ushort wShadingStyle;
            public ushort wNumberingStart;
            public ushort wNumberingStyle;
            public ushort wNumberingTab;
            public ushort wBorderSpace;
            public ushort wBorderWidth;
            public ushort wBorders;
        }

        /// <summary>
        /// The field order Left, Top, Right, Bottom must match the native rectangle embedded in
        /// FORMATRANGE.
        /// </summary>
        private struct RECT
        {
            public int Left;
            public int Top;
            public int Right;
            public int Bottom;
        }

        #endregion

        #region Objects

        /// <summary>
        /// Screen DPI captured once in the constructor. btnInsertImage_Click divides pixel sizes by
        /// these values to get inches.
        /// </summary>
        private int _dpiX;
        private int _dpiY;
        /// <summary>
        /// Indent step in twips: 480 out of 1440 per inch is one third of an inch. It is applied
        /// relatively, added by btnIndent_Click and subtracted by btnOutdent_Click.
        /// </summary>
        private const int INDENT_SIZE = 480;

        #endregion

        #region Properties

        /// <summary>
        /// The whole document as RTF. Setting it replaces all content, including images and
        /// formatting.
        /// </summary>
        public string Rtf
        {
            get
            {
                return doc.Rtf;
            }

            set
            {
                doc.Rtf = value;
            }
        }

        /// <summary>
        /// Plain-text length, which a printing caller can compare with the value Print returns to
        /// know when every character has been placed.
        /// </summary>
        public int TextLength
        {
            get
            {
                return doc.TextLength;
            }
        }

        #endregion

        #region Methods

        /// <summary>
        /// InitializeComponent must run first, because it creates ddlFontFace, which the next line
        /// fills.
        /// </summary>
        public DocumentEditor()
        {
            InitializeComponent();

            // Fills the face list once, at construction, with every installed font family name,
            // sorted alphabetically. Fonts installed later do not appear until a new editor is
            // created.
            this.ddlFontFace.Items.AddRange(new System.Drawing.Text.InstalledFontCollection().Families.Select(f => f.Name).OrderBy(Source => Source).ToArray());

            // Uses the control's own Graphics to read the display resolution, rounded to whole
            // numbers. At 96 DPI both fields become 96.
            using (var graphics = this.CreateGraphics())
            {
                _dpiX = (int)Math.Round(graphics.DpiX);
                _dpiY = (int)Math.Round(graphics.DpiY);
            }
        }

        /// <summary>
        /// Renders characters from charFrom up to charTo onto the page in e and returns the result
        /// of EM_FORMATRANGE, which is the index of the first character that did not fit. A caller
        /// can pass that value back as charFrom for the next page until it reaches TextLength.
        /// </summary>
        public int Print(int charFrom, int charTo, PrintPageEventArgs e)
        {
            // PrintPageEventArgs bounds are in hundredths of an inch, while EM_FORMATRANGE expects
            // twips (1440 per inch), hence the factor 14.4. A margin of 100 becomes 1440 twips,
            // which is one inch.
            RECT marginBound = new RECT()
            {
                Top = (int)Math.Round(e.MarginBounds.Top * 14.4),
                Bottom = (int)Math.Round(e.MarginBounds.Bottom * 14.4),
                Left = (int)Math.Round(e.MarginBounds.Left * 14.4),
                Right = (int)Math.Round(e.MarginBounds.Right * 14.4)
            };
            RECT pageBounds = new RECT()
            {
                Top = (int)Math.Round(e.PageBounds.Top * 14.4),
                Bottom = (int)Math.Round(e.PageBounds.Bottom * 14.4),
                Left = (int)Math.Round(e.PageBounds.Left * 14.4),
                Right = (int)Math.Round(e.PageBounds.Right * 14.4)
            };
            // While the HDC is held the Graphics object cannot draw, so it is released right after
            // the message is sent.
            var hdc = e.Graphics.GetHdc();

            var chrg = new CHARRANGE()
            {
                cpMax = charTo,
                cpMin = charFrom
            };
            // The same printer DC serves as both render target and measuring target, so line
            // breaks are laid out for the printer rather than for the screen.
            var fr = new FORMATRANGE()
            {
                chrg = chrg,
                hdc = hdc,
                hdcTarget = hdc,
                rc = marginBound,
                rcPage = pageBounds
            };

            // wParam 1 tells the control to render the range, not only measure it.
            int ret = SendMessage(doc.Handle, EM_FORMATRANGE, 1, ref fr);

            e.Graphics.ReleaseHdc(hdc);

            return ret;
        }

        #endregion

        #region Events

        /// <summary>
        /// Sets left alignment on the paragraphs touched by the selection. The PFM_ALIGNMENT mask
        /// limits the change to alignment, so indents and bullets stay as they are. The three
        /// alignment buttons behave as a group, with exactly one checked after any click.
        /// </summary>
        private void btnAlignLeft_Click(object sender, EventArgs e)
        {
            var pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT)),
                dwMask = PFM_ALIGNMENT,
                wAlignment = PFA_LEFT
            };

            SendMessage(new HandleRef(doc, doc.Handle), EM_SETPARAFORMAT, 0, ref pf);

            btnAlignLeft.Checked = true;
            btnAlignCenter.Checked = false;
            btnAlignRight.Checked = false;
        }

        /// <summary>
        /// Same as btnAlignLeft_Click, but with PFA_CENTER, and it checks only the center button.
        /// </summary>
        private void btnAlignCenter_Click(object sender, EventArgs e)
        {
            var pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT)),
                dwMask = PFM_ALIGNMENT,
                wAlignment = PFA_CENTER
            };

            SendMessage(new HandleRef(doc, doc.Handle), EM_SETPARAFORMAT, 0, ref pf);

            btnAlignLeft.Checked = false;
            btnAlignCenter.Checked = true;
            btnAlignRight.Checked = false;
        }

        /// <summary>
        /// Same as btnAlignLeft_Click, but with PFA_RIGHT, and it checks only the right button.
        /// </summary>
        private void btnAlignRight_Click(object sender, EventArgs e)
        {
            var pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT)),
                dwMask = PFM_ALIGNMENT,
                wAlignment = PFA_RIGHT
            };

            SendMessage(new HandleRef(doc, doc.Handle), EM_SETPARAFORMAT, 0, ref pf);
            btnAlignLeft.Checked = false;
            btnAlignCenter.Checked = false;
            btnAlignRight.Checked = true;
        }

        /// <summary>
        /// Toggles bold on the selection. If the button is unchecked, it sends the bold bit in
        /// dwEffects; if checked, it sends zero. The mask limits the change to bold. The button is
        /// then flipped to match, and doc_SelectionChanged later resets it from the actual
        /// formatting.
        /// </summary>
        private void btnBold_Click(object sender, EventArgs e)
        {
            var cf = new CHARFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(CHARFORMAT)),
                dwMask = CFM_BOLD,
                dwEffects = (uint)(btnBold.Checked ? 0 : CFM_BOLD)
            };

            SendMessage(new HandleRef(doc, doc.Handle), EM_SETCHARFORMAT, SCF_SELECTION, ref cf);
            btnBold.Checked = !btnBold.Checked;
        }

        /// <summary>
        /// Turns bullets on with a 240-twip start indent and numbering tab (a sixth of an inch), or
        /// turns them off with a zero start indent, depending on whether the button is currently
        /// checked. Here dxStartIndent is absolute, because PFM_OFFSETINDENT is not in the mask.
        /// </summary>
        private void btnBullets_Click(object sender, EventArgs e)
        {
            PARAFORMAT pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT)),
                dwMask = PFM_NUMBERING | PFM_STARTINDENT | PFM_NUMBERINGTAB,
                wNumbering = (ushort)(btnBullets.Checked ? 0 : PFN_BULLET),
                wNumberingTab = 240,
                dxStartIndent = (int)Math.Round(btnBullets.Checked ? 0d : 240d)
            };

            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_SETPARAFORMAT, 0, ref pf);
            btnBullets.Checked = !btnBullets.Checked;
        }

        /// <summary>
        /// Opens the color dialog preset to the selection's current background color, and applies
        /// the chosen color only when the user confirms with OK.
        /// </summary>
        private void btnHighlightColor_Click(object sender, EventArgs e)
        {
            dlgColor.Color = doc.SelectionBackColor;
            var dr = dlgColor.ShowDialog();

            if (dr == DialogResult.OK)
                doc.SelectionBackColor = dlgColor.Color;
        }

        /// <summary>
        /// Moves the start indent of the selected paragraphs right by INDENT_SIZE. With
        /// PFM_OFFSETINDENT, repeated clicks accumulate: two clicks give 960 twips more than
        /// before.
        /// </summary>
        private void btnIndent_Click(object sender, EventArgs e)
        {
            PARAFORMAT pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT)),
                dwMask = PFM_OFFSETINDENT,
                dxStartIndent = INDENT_SIZE
            };

            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_SETPARAFORMAT, 0, ref pf);
        }

        /// <summary>
        /// Lets the user pick an image file, converts it to a Windows metafile, and replaces the
        /// current selection with an RTF picture group holding that metafile as hex text. Cancel
        /// returns before any file is opened.
        /// </summary>
        private void btnInsertImage_Click(object sender, EventArgs e)
        {
            using (var dlg = new OpenFileDialog())
            {
                dlg.Filter = "Image|*.bmp;*.jpg;*.jpeg;*.png";

                if (dlg.ShowDialog() == DialogResult.Cancel)
                    return;

                using (var image = new Bitmap(dlg.FileName))
                {
                    // picw and pich are in hundredths of a millimetre (2540 per inch), while
                    // picwgoal and pichgoal are in twips (1440 per inch). A 96-pixel-wide image at
                    // 96 DPI is one inch, giving picw 2540 and picwgoal 1440.
                    int picw = (int)Math.Round(Math.Round((double)image.Width / _dpiX * 2540));
                    int pich = (int)Math.Round(Math.Round((double)image.Height / _dpiY * 2540));
                    int picwgoal = (int)Math.Round(Math.Round((double)image.Width / _dpiX * 1440));
                    int pichgoal = (int)Math.Round(Math.Round((double)image.Height / _dpiY * 1440));

                    // Assigning to SelectedRtf replaces only the selection with this
                    // self-contained RTF fragment, so the surrounding content keeps its
                    // formatting.
                    this.doc.SelectedRtf = @"{\rtf1\ansi\ansicpg1252\deff0\deflang1033" + @"{\fonttbl{\f0\nil\fcharset0 nil;}}" + @"{\pict\wmetafile8" + @"\picw" + picw + @"\pich" + pich + @"\picwgoal" + picwgoal + @"\pichgoal" + pichgoal + @" " + this._CreateMetafile(image) + @"}";
                }
            }
        }

        /// <summary>
        /// Same toggle scheme as btnBold_Click, using the italic bit.
        /// </summary>
        private void btnItalic_Click(object sender, EventArgs e)
        {
            var cf = new CHARFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(CHARFORMAT)),
                dwMask = CFM_ITALIC,
                dwEffects = (uint)(btnItalic.Checked ? 0 : CFM_ITALIC)
            };

            SendMessage(new HandleRef(doc, doc.Handle), EM_SETCHARFORMAT, SCF_SELECTION, ref cf);
            btnItalic.Checked = !btnItalic.Checked;
        }

        /// <summary>
        /// The mirror of btnIndent_Click: it sends the negative step, so the relative offset moves
        /// the start indent left by INDENT_SIZE.
        /// </summary>
        private void btnOutdent_Click(object sender, EventArgs e)
        {
            PARAFORMAT pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT)),
                dwMask = PFM_OFFSETINDENT,
                dxStartIndent = -INDENT_SIZE
            };

            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_SETPARAFORMAT, 0, ref pf);
        }

        /// <summary>
        /// Delegates to the RichTextBox's own redo history.
        /// </summary>
        private void btnRedo_Click(object sender, EventArgs e)
        {
            doc.Redo();
        }

        /// <summary>
        /// Same dialog flow as btnHighlightColor_Click, but for the selection's text color.
        /// </summary>
        private void btnTextColor_Click(object sender, EventArgs e)
        {
            dlgColor.Color = doc.SelectionColor;
            var dr = dlgColor.ShowDialog();

            if (dr == DialogResult.OK)
                doc.SelectionColor = dlgColor.Color;
        }

        /// <summary>
        /// Same toggle scheme as btnBold_Click, using the underline bit.
        /// </summary>
        private void btnUnderline_Click(object sender, EventArgs e)
        {
            CHARFORMAT cf = new CHARFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(CHARFORMAT)),
                dwMask = CFM_UNDERLINE,
                dwEffects = (uint)(btnUnderline.Checked ? 0 : CFM_UNDERLINE)
            };

            SendMessage(new HandleRef(doc, doc.Handle), EM_SETCHARFORMAT, SCF_SELECTION, ref cf);
            btnUnderline.Checked = !btnUnderline.Checked;
        }

        /// <summary>
        /// Delegates to the RichTextBox's own undo history.
        /// </summary>
        private void btnUndo_Click(object sender, EventArgs e)
        {
            doc.Undo();
        }

        /// <summary>
        /// Applies the face name shown in the drop-down to the selection. With CFM_FACE as the only
        /// mask bit, size and effects are left untouched.
        /// </summary>
        private void ddlFontFace_SelectedIndexChanged(object sender, EventArgs e)
        {
            var cf = new CHARFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(CHARFORMAT)),
                dwMask = CFM_FACE,
                szFaceName = new byte[32]
            };

            // Encoding.ASCII turns any character outside ASCII into a question mark.
            var faceName = Encoding.ASCII.GetBytes(this.ddlFontFace.Text);
            // Copies at most 31 bytes, so a 40-character name is cut to its first 31 bytes and the
            // zero terminator is kept.
            Array.Copy(faceName, cf.szFaceName, Math.Min(faceName.Length, 31));
            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_SETCHARFORMAT, SCF_SELECTION, ref cf);
        }

        /// <summary>
        /// Applies the selected point size to the selection. yHeight is in twips, 20 per point, so
        /// choosing 12 sends 240.
        /// </summary>
        private void ddlFontSize_SelectedIndexChanged(object sender, EventArgs e)
        {
            var cf = new CHARFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(CHARFORMAT)),
                dwMask = (uint)CFM_SIZE,
                yHeight = (int)Math.Round(Conversions.ToDouble(this.ddlFontSize.Text) * 20)
            };

            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_SETCHARFORMAT, SCF_SELECTION, ref cf);
        }

        /// <summary>
        /// Reads the character and paragraph formatting of the current selection and mirrors it
        /// onto the toolbar, so the toggle handlers start from the real state whenever the caret or
        /// selection moves.
        /// </summary>
        private void doc_SelectionChanged(object sender, EventArgs e)
        {
            var cf = new CHARFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(CHARFORMAT))
            };

            // For a selection, the control clears a dwMask bit when that attribute differs across
            // the selected text, so each check below tests the mask as well as the value. A
            // selection that mixes bold and plain text leaves Bold unchecked, and mixed sizes
            // leave the size box empty.
            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_GETCHARFORMAT, SCF_SELECTION, ref cf);

            var pf = new PARAFORMAT()
            {
                cbSize = Marshal.SizeOf(typeof(PARAFORMAT))
            };
            // Paragraph masks follow the same rule: differing alignments across the selected
            // paragraphs leave all three alignment buttons unchecked.
            DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_GETPARAFORMAT, 0, ref pf);

            btnAlignCenter.Checked = (pf.dwMask & PFM_ALIGNMENT) != 0 && pf.wAlignment == PFA_CENTER;
            btnAlignLeft.Checked = (pf.dwMask & PFM_ALIGNMENT) != 0 && pf.wAlignment == PFA_LEFT;
            btnAlignRight.Checked = (pf.dwMask & PFM_ALIGNMENT) != 0 && pf.wAlignment == PFA_RIGHT;
            btnBold.Checked = (cf.dwMask & cf.dwEffects & CFM_BOLD) != 0;
            btnBullets.Checked = (pf.dwMask & PFM_NUMBERING) != 0 && pf.wNumbering == PFN_BULLET;
            btnItalic.Checked = (cf.dwMask & cf.dwEffects & CFM_ITALIC) != 0;
            btnUnderline.Checked = (cf.dwMask & cf.dwEffects & CFM_UNDERLINE) != 0;
            // The face name is read back from the 32-byte buffer as ASCII, or shown as empty when
            // faces differ.
            this.ddlFontFace.Text = (cf.dwMask & CFM_FACE) != 0 ? new string(Encoding.ASCII.GetChars(cf.szFaceName)) : "";
            // Converts twips back to points, so a yHeight of 240 shows "12" and 230 shows "11.5".
            ddlFontSize.Text = (cf.dwMask & CFM_SIZE) != 0 ? (cf.yHeight / 20d).ToString() : "";

        }

        /// <summary>
        /// Enables Cut and Copy only when text is selected, and Paste only when the control reports
        /// that something on the clipboard can be pasted.
        /// </summary>
        private void mnuContext_Opening(object sender, CancelEventArgs e)
        {
            bool hasSelection = doc.SelectedText.Length > 0;

            this.mnuContext_Copy.Enabled = hasSelection;
            this.mnuContext_Cut.Enabled = hasSelection;

            int clipboardFormat = 0;
            // wParam 0 asks whether any clipboard format can be pasted; a nonzero result enables
            // Paste.
            var hClipboard = DocumentEditor.SendMessage(new HandleRef(doc, doc.Handle), DocumentEditor.EM_CANPASTE, 0, ref clipboardFormat);
            this.mnuContext_Paste.Enabled = hClipboard != 0;
        }

        private void mnuContext_Copy_Click(object sender, EventArgs e)
        {
            doc.Copy();
        }

        private void mnuContext_Cut_Click(object sender, EventArgs e)
        {
            doc.Cut();
        }

        private void mnuContext_Paste_Click(object sender, EventArgs e)
        {
            doc.Paste();
        }

        /// <summary>
        /// Draws the bitmap into a new enhanced metafile backed by a memory stream, converts it to
        /// Windows metafile bytes, and returns those bytes as uppercase hex pairs for an RTF \pict
        /// group.
        /// </summary>
        private string _CreateMetafile(Bitmap image)
        {
            StringBuilder sb = new StringBuilder();

            using (var ms = new MemoryStream())
            {
                Metafile mf;

                using (var graphics = this.CreateGraphics())
                {
                    var hdc = graphics.GetHdc();
                    // The screen DC only supplies the reference device for the new metafile and is
                    // released immediately. The recorded drawing goes into ms.
                    mf = new Metafile(ms, hdc);
                    graphics.ReleaseHdc(hdc);
                }

                // Drawing at the bitmap's pixel size fixes the metafile's content. Disposing this
                // Graphics ends recording, which must happen before the handle is taken.
                using (var graphics = Graphics.FromImage(mf))
                {
                    graphics.DrawImage(image, 0, 0, image.Width, image.Height);
                }

                // Read meta file
                var emf = mf.GetHenhmetafile();
                // The first call, with a null buffer and size 0, returns the number of bytes the
                // conversion needs. The second call uses the same mapping mode to fill the buffer.
                uint bufferSize = GdipEmfToWmfBits(emf, 0, null, MM_ANISOTROPIC, 0);
                byte[] buffer = new byte[bufferSize + 1];
                GdipEmfToWmfBits(emf, bufferSize, buffer, MM_ANISOTROPIC, 0);
                // Once GetHenhmetafile has handed out the handle, deleting it is the caller's job.
                // The Metafile is disposed afterwards.
                DeleteEnhMetaFile(emf);
                mf.Dispose();

                // Each byte becomes two uppercase hex digits, so 0x0A is written as "0A". The
                // string is twice the buffer length.
                for (int i = 0, loopTo = buffer.Length - 1; i <= loopTo; i++)
                    sb.Append(string.Format("{0:X2}", buffer[i]));
            }

            return sb.ToString();
        }

        #endregion
    }
}
