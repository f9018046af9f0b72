/*
 * Declares the fields that hold the controls of the FinanceMain window: one menu strip and its
 * many menu items, FontAwesome icon buttons and icon picture boxes, panels and layout panels,
 * labels, text boxes, group boxes, a list box and check boxes, plus a brush, a component container
 * and one internal label. None of these lines creates, places or wires a control. Each field stays
 * null until something assigns it, so any code that reads a control must run after that
 * assignment. Each control field except LblMessage carries the same two attributes, which hide it
 * from debugger windows and name a property that reads it.
 */
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FontAwesome.Sharp;

namespace DaldeTo
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FinanceMain : Form
    {
        /// <summary>
        /// An IContainer can hold components so that disposing the container disposes all of them
        /// together. This field has no attributes and starts as null, so code that uses it must
        /// either create it first or allow for null.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// DebuggerBrowsableState.Never keeps this field out of the debugger's variable windows.
        /// AccessedThroughProperty records, as a plain string, the name of the property that reads
        /// the field, and here that string matches the field name. The compiler never checks the
        /// string, so renaming any field in this file means editing its attribute text to match.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel2")]
        private Panel Panel2;
        /// <summary>
        /// A MenuStrip hosts top-level ToolStripMenuItem entries. An item appears only once it is
        /// in the strip's Items or in another item's DropDownItems, so declaring a menu item field
        /// here adds nothing to the visible menu.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MenuStrip1")]
        private MenuStrip MenuStrip1;
        /// <summary>
        /// A ToolStripMenuItem can run a Click action and can also own a DropDownItems list of
        /// sub-items. These declarations do not say which of the items below are nested under
        /// which.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MasterToolStripMenuItem")]
        private ToolStripMenuItem MasterToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PurityToolStripMenuItem")]
        private ToolStripMenuItem PurityToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DealerLotToolStripMenuItem")]
        private ToolStripMenuItem DealerLotToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("OrderToolStripMenuItem")]
        private ToolStripMenuItem OrderToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("VoucherToolStripMenuItem")]
        private ToolStripMenuItem VoucherToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupSummaryToolStripMenuItem")]
        private ToolStripMenuItem GroupSummaryToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AccountsToolStripMenuItem")]
        private ToolStripMenuItem AccountsToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LedgerToolStripMenuItem")]
        private ToolStripMenuItem LedgerToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ProductToolStripMenuItem")]
        private ToolStripMenuItem ProductToolStripMenuItem;
        /// <summary>
        /// IconButton comes from FontAwesome.Sharp and is a Button that draws a Font Awesome glyph
        /// chosen through its icon properties. The numeric suffixes only keep the field names
        /// unique and say nothing about order on screen.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton4")]
        private IconButton IconButton4;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton1")]
        private IconButton IconButton1;

        /// <summary>
        /// Unlike the numbered icon buttons, this one has a descriptive name, but it is the same
        /// IconButton type and stays null until it is assigned.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BtnAccount")]
        private IconButton BtnAccount;
        /// <summary>
        /// Panel is a plain container. Its child controls are hidden when the panel's Visible is
        /// false and are disposed when the panel is disposed, so they share the panel's lifetime.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel1")]
        private Panel Panel1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DealerToolStripMenuItem")]
        private ToolStripMenuItem DealerToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("InsuranceToolStripMenuItem")]
        private ToolStripMenuItem InsuranceToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GuarageToolStripMenuItem")]
        private ToolStripMenuItem GuarageToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("UserDefineToolStripMenuItem")]
        private ToolStripMenuItem UserDefineToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AgreementLocationToolStripMenuItem")]
        private ToolStripMenuItem AgreementLocationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RecoveryReportToolStripMenuItem")]
        private ToolStripMenuItem RecoveryReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DocumentReportToolStripMenuItem")]
        private ToolStripMenuItem DocumentReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("OptionsToolStripMenuItem")]
        private ToolStripMenuItem OptionsToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AreaCreationToolStripMenuItem")]
        private ToolStripMenuItem AreaCreationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("VehicleTypeToolStripMenuItem")]
        private ToolStripMenuItem VehicleTypeToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("HPCreatToolStripMenuItem")]
        private ToolStripMenuItem HPCreatToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AddressGivenToolStripMenuItem")]
        private ToolStripMenuItem AddressGivenToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SettingsToolStripMenuItem")]
        private ToolStripMenuItem SettingsToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ImportOldDataToolStripMenuItem")]
        private ToolStripMenuItem ImportOldDataToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RSPToolStripMenuItem")]
        private ToolStripMenuItem RSPToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SearchVehicleToolStripMenuItem")]
        private ToolStripMenuItem SearchVehicleToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RSPMultiVoucherToolStripMenuItem")]
        private ToolStripMenuItem RSPMultiVoucherToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MultiEmiReceiveReportToolStripMenuItem")]
        private ToolStripMenuItem MultiEmiReceiveReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SeizingListToolStripMenuItem")]
        private ToolStripMenuItem SeizingListToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton2")]
        private IconButton IconButton2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LetterCreationToolStripMenuItem")]
        private ToolStripMenuItem LetterCreationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel3")]
        private Panel Panel3;
        /// <summary>
        /// IconPictureBox, also from FontAwesome.Sharp, is a PictureBox that renders a Font Awesome
        /// glyph. Its look therefore comes from icon, colour and size properties rather than from a
        /// loaded image.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox1")]
        private IconPictureBox IconPictureBox1;
        /// <summary>
        /// A Label shows read-only text and cannot take keyboard focus, so the Label fields here
        /// serve for display, not for input.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label1")]
        private Label Label1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblTotalCalls")]
        private Label LblTotalCalls;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel4")]
        private Panel Panel4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblBusiness")]
        private Label LblBusiness;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox2")]
        private IconPictureBox IconPictureBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel5")]
        private Panel Panel5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblHPpending")]
        private Label LblHPpending;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label4")]
        private Label Label4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox3")]
        private IconPictureBox IconPictureBox3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel7")]
        private Panel Panel7;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label5")]
        private Label Label5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox4")]
        private IconPictureBox IconPictureBox4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel6")]
        private Panel Panel6;
        /// <summary>
        /// TableLayoutPanel puts each child in a row and column cell and sizes those cells by its
        /// row and column styles. A child added without a cell position goes into the next free
        /// cell, so the order in which children are added decides their placement.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TableLayoutPanel1")]
        private TableLayoutPanel TableLayoutPanel1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label2")]
        private Label Label2;
        /// <summary>
        /// Each of the three TableLayoutPanel fields keeps its own rows, columns and styles. A
        /// control has exactly one parent, so it can sit in only one of these panels at a time.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TableLayoutPanel2")]
        private TableLayoutPanel TableLayoutPanel2;
        /// <summary>
        /// GroupBox draws a bordered frame with its Text as the caption. Like Panel it is a
        /// container, so a control it holds is positioned inside the group box's client area.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox1")]
        private GroupBox GroupBox1;
        /// <summary>
        /// A TextBox accepts typing unless ReadOnly is set, and its Text is always a string. Any
        /// number read from TextBox1 or TextBox2 must be parsed first, and an empty box makes a
        /// plain int.Parse throw a FormatException.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TextBox1")]
        private TextBox TextBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox2")]
        private GroupBox GroupBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TextBox2")]
        private TextBox TextBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("POSReportToolStripMenuItem")]
        private ToolStripMenuItem POSReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PortfolioReportToolStripMenuItem")]
        private ToolStripMenuItem PortfolioReportToolStripMenuItem;
        /// <summary>
        /// The trailing 1 only keeps the field name unique. This item is a separate object from any
        /// similarly named item, so code must refer to this exact field.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("EmiChequesToolStripMenuItem1")]
        private ToolStripMenuItem EmiChequesToolStripMenuItem1;
        /// <summary>
        /// POSReportToolStripMenuItem, POSReportToolStripMenuItem1 and POSReportToolStripMenuItem2
        /// are three distinct menu item objects. Enabling, hiding or handling one does not affect
        /// the other two, so a change meant for all of them has to touch each field.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("POSReportToolStripMenuItem1")]
        private ToolStripMenuItem POSReportToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ClosedVehicleAccountToolStripMenuItem")]
        private ToolStripMenuItem ClosedVehicleAccountToolStripMenuItem;
        /// <summary>
        /// This third table layout follows the same single-parent rule: moving a control into it
        /// removes that control from whichever container held it before.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TableLayoutPanel3")]
        private TableLayoutPanel TableLayoutPanel3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("UserDefineToolStripMenuItem1")]
        private ToolStripMenuItem UserDefineToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ByGroupToolStripMenuItem")]
        private ToolStripMenuItem ByGroupToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ListToolStripMenuItem")]
        private ToolStripMenuItem ListToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DealerToolStripMenuItem1")]
        private ToolStripMenuItem DealerToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SoldToListToolStripMenuItem")]
        private ToolStripMenuItem SoldToListToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("FindDuplicateVehicleAcToolStripMenuItem")]
        private ToolStripMenuItem FindDuplicateVehicleAcToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("VehicleWithoutNumberToolStripMenuItem")]
        private ToolStripMenuItem VehicleWithoutNumberToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChequeDepositToolStripMenuItem")]
        private ToolStripMenuItem ChequeDepositToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChequeVoucherToolStripMenuItem")]
        private ToolStripMenuItem ChequeVoucherToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PayInSlipToolStripMenuItem")]
        private ToolStripMenuItem PayInSlipToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DepositedChequesToolStripMenuItem")]
        private ToolStripMenuItem DepositedChequesToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChequesBalToolStripMenuItem")]
        private ToolStripMenuItem ChequesBalToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ImportEmiEntriesToolStripMenuItem")]
        private ToolStripMenuItem ImportEmiEntriesToolStripMenuItem;
        /// <summary>
        /// All, Closed and Running are three separate menu items. ToolStripMenuItem has a Checked
        /// property, but nothing in these declarations makes the three mutually exclusive, so any
        /// pick-one behaviour has to be coded by whatever handles them.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AllToolStripMenuItem")]
        private ToolStripMenuItem AllToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ClosedToolStripMenuItem")]
        private ToolStripMenuItem ClosedToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RunningToolStripMenuItem")]
        private ToolStripMenuItem RunningToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblPendingCall")]
        private Label LblPendingCall;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblVas")]
        private Label LblVas;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("CustomToolStripMenuItem")]
        private ToolStripMenuItem CustomToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("NormalToolStripMenuItem")]
        private ToolStripMenuItem NormalToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("APISettingToolStripMenuItem")]
        private ToolStripMenuItem APISettingToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SMSToolStripMenuItem")]
        private ToolStripMenuItem SMSToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PendingToolStripMenuItem")]
        private ToolStripMenuItem PendingToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SentToolStripMenuItem")]
        private ToolStripMenuItem SentToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SMSCreationToolStripMenuItem")]
        private ToolStripMenuItem SMSCreationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PivotToolStripMenuItem")]
        private ToolStripMenuItem PivotToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label6")]
        private Label Label6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton3")]
        private IconButton IconButton3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("EmiReportToolStripMenuItem")]
        private ToolStripMenuItem EmiReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BusinessDoneToolStripMenuItem")]
        private ToolStripMenuItem BusinessDoneToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DueReportToolStripMenuItem")]
        private ToolStripMenuItem DueReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MaintainanceToolStripMenuItem")]
        private ToolStripMenuItem MaintainanceToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton5")]
        private IconButton IconButton5;
        /// <summary>
        /// This is one of three BusinessDone menu item fields, along with the unsuffixed one and
        /// BusinessDoneToolStripMenuItem2. Each is its own object with its own Click event, so
        /// wiring one does not wire the others.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BusinessDoneToolStripMenuItem1")]
        private ToolStripMenuItem BusinessDoneToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RequestReportToolStripMenuItem")]
        private ToolStripMenuItem RequestReportToolStripMenuItem;
        /// <summary>
        /// FlowLayoutPanel lays out its children one after another in its FlowDirection and wraps
        /// them when WrapContents is true. The order of its Controls collection is therefore the
        /// order on screen, unlike the cell-based TableLayoutPanel fields.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("FlowLayoutPanel1")]
        private FlowLayoutPanel FlowLayoutPanel1;
        /// <summary>
        /// CheckBox exposes both Checked and CheckState. When ThreeState is enabled, CheckState can
        /// be Indeterminate while Checked still reads true, so code testing this box must choose
        /// the property that matches how the box is set up.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChkDashboard")]
        private CheckBox ChkDashboard;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BranchReportToolStripMenuItem")]
        private ToolStripMenuItem BranchReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DueReportToolStripMenuItem1")]
        private ToolStripMenuItem DueReportToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RecoveryToolStripMenuItem")]
        private ToolStripMenuItem RecoveryToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BusinessDoneToolStripMenuItem2")]
        private ToolStripMenuItem BusinessDoneToolStripMenuItem2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("POSReportToolStripMenuItem2")]
        private ToolStripMenuItem POSReportToolStripMenuItem2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TimeGivenReportToolStripMenuItem")]
        private ToolStripMenuItem TimeGivenReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("NPACasesToolStripMenuItem")]
        private ToolStripMenuItem NPACasesToolStripMenuItem;
        /// <summary>
        /// Together with BtnAccount, the fields IconButton1 to IconButton6 make seven IconButton
        /// fields in all, and each needs its own handling.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton6")]
        private IconButton IconButton6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblSoldto")]
        private Label LblSoldto;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblTR")]
        private Label LblTR;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AsignTaskToolStripMenuItem")]
        private ToolStripMenuItem AsignTaskToolStripMenuItem;
        /// <summary>
        /// ToolStripMenuItem1 to ToolStripMenuItem4 carry only generated names, so their names tell
        /// nothing about their captions or roles. Check where each one is created before changing
        /// any of them.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem1")]
        private ToolStripMenuItem ToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem2")]
        private ToolStripMenuItem ToolStripMenuItem2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem3")]
        private ToolStripMenuItem ToolStripMenuItem3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem4")]
        private ToolStripMenuItem ToolStripMenuItem4;
        /// <summary>
        /// A ListBox shows each item through its ToString unless DisplayMember is set.
        /// SelectedIndex is -1 when nothing is selected, so code that reads the selection must
        /// handle -1 before it indexes Items.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ListBox1")]
        private ListBox ListBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DisbursmentPendingToolStripMenuItem")]
        private ToolStripMenuItem DisbursmentPendingToolStripMenuItem;
        /// <summary>
        /// CheckBox1 and CheckBox2 are separate from ChkDashboard, and each raises its own
        /// CheckedChanged event. That event fires when code changes Checked as well as when the
        /// user clicks the box.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("CheckBox1")]
        private CheckBox CheckBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LoanEntriesNotPassedInAccountToolStripMenuItem")]
        private ToolStripMenuItem LoanEntriesNotPassedInAccountToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AllAddressToolStripMenuItem")]
        private ToolStripMenuItem AllAddressToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SeizingVoucherReportToolStripMenuItem")]
        private ToolStripMenuItem SeizingVoucherReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("CheckBox2")]
        private CheckBox CheckBox2;
        /// <summary>
        /// Brush is the abstract GDI+ base for fills such as SolidBrush, and it implements
        /// IDisposable over a native handle, so the code that creates this brush owns its disposal.
        /// Unlike the control fields it carries no attributes, so it stays visible in debugger
        /// windows.
        /// </summary>
        private Brush PBrush;

        /// <summary>
        /// This label is internal rather than private, so other types in the same assembly can
        /// reach it directly, and it has neither attribute. Renaming it or changing its type can
        /// therefore break code outside this class.
        /// </summary>
        internal Label LblMessage;

    }
}
