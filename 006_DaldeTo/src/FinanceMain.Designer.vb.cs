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
        /// Container for the form's non-visual components. Components added to it are disposed
        /// together with the form, so one created elsewhere and not added here needs its own
        /// disposal.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Each control field from here on follows one pattern. DebuggerBrowsable Never hides the
        /// raw field in debugger windows, so only the named property shows. AccessedThroughProperty
        /// tells tools that code is meant to read and write the control through the property of
        /// that name, not through this underscored field.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel2")]
        private Panel _Panel2;
        /// <summary>
        /// The menu strip holds the top-level menus. Its items are declared as separate fields
        /// below, so each one is reached by its own property name, not by a lookup through the
        /// strip.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MenuStrip1")]
        private MenuStrip _MenuStrip1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MasterToolStripMenuItem")]
        private ToolStripMenuItem _MasterToolStripMenuItem;
        /// <summary>
        /// Menu field names come from the item text given when the item was created. Renaming a
        /// field alone leaves the AccessedThroughProperty name pointing at the old property, so the
        /// field and the attribute string must change together.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PurityToolStripMenuItem")]
        private ToolStripMenuItem _PurityToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DealerLotToolStripMenuItem")]
        private ToolStripMenuItem _DealerLotToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("OrderToolStripMenuItem")]
        private ToolStripMenuItem _OrderToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("VoucherToolStripMenuItem")]
        private ToolStripMenuItem _VoucherToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupSummaryToolStripMenuItem")]
        private ToolStripMenuItem _GroupSummaryToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AccountsToolStripMenuItem")]
        private ToolStripMenuItem _AccountsToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LedgerToolStripMenuItem")]
        private ToolStripMenuItem _LedgerToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ProductToolStripMenuItem")]
        private ToolStripMenuItem _ProductToolStripMenuItem;
        /// <summary>
        /// Icon buttons use FontAwesome.Sharp. The glyph is chosen by an icon value on the control,
        /// not by an image file, so no image resource is needed for these buttons.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton4")]
        private IconButton _IconButton4;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton1")]
        private IconButton _IconButton1;

        /// <summary>
        /// Unlike the numbered IconButton fields, this button carries a descriptive name. Code that
        /// refers to it by name, including the string in AccessedThroughProperty, must match
        /// exactly.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BtnAccount")]
        private IconButton _BtnAccount;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel1")]
        private Panel _Panel1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DealerToolStripMenuItem")]
        private ToolStripMenuItem _DealerToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("InsuranceToolStripMenuItem")]
        private ToolStripMenuItem _InsuranceToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GuarageToolStripMenuItem")]
        private ToolStripMenuItem _GuarageToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("UserDefineToolStripMenuItem")]
        private ToolStripMenuItem _UserDefineToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AgreementLocationToolStripMenuItem")]
        private ToolStripMenuItem _AgreementLocationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RecoveryReportToolStripMenuItem")]
        private ToolStripMenuItem _RecoveryReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DocumentReportToolStripMenuItem")]
        private ToolStripMenuItem _DocumentReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("OptionsToolStripMenuItem")]
        private ToolStripMenuItem _OptionsToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AreaCreationToolStripMenuItem")]
        private ToolStripMenuItem _AreaCreationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("VehicleTypeToolStripMenuItem")]
        private ToolStripMenuItem _VehicleTypeToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("HPCreatToolStripMenuItem")]
        private ToolStripMenuItem _HPCreatToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AddressGivenToolStripMenuItem")]
        private ToolStripMenuItem _AddressGivenToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SettingsToolStripMenuItem")]
        private ToolStripMenuItem _SettingsToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ImportOldDataToolStripMenuItem")]
        private ToolStripMenuItem _ImportOldDataToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RSPToolStripMenuItem")]
        private ToolStripMenuItem _RSPToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SearchVehicleToolStripMenuItem")]
        private ToolStripMenuItem _SearchVehicleToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RSPMultiVoucherToolStripMenuItem")]
        private ToolStripMenuItem _RSPMultiVoucherToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MultiEmiReceiveReportToolStripMenuItem")]
        private ToolStripMenuItem _MultiEmiReceiveReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SeizingListToolStripMenuItem")]
        private ToolStripMenuItem _SeizingListToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton2")]
        private IconButton _IconButton2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LetterCreationToolStripMenuItem")]
        private ToolStripMenuItem _LetterCreationToolStripMenuItem;
        /// <summary>
        /// Panels three to seven, each with an icon picture box and labels, make up the dashboard
        /// tiles of key figures. The labels prefixed Lbl are the ones meant to receive figures at
        /// run time. The numbered Label fields have no name that ties them to a figure.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel3")]
        private Panel _Panel3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox1")]
        private IconPictureBox _IconPictureBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label1")]
        private Label _Label1;
        /// <summary>
        /// Like the other Lbl dashboard labels, this one is a plain Label. Any figure must be
        /// turned into text before it is assigned, and the label does no number formatting of its
        /// own.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblTotalCalls")]
        private Label _LblTotalCalls;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel4")]
        private Panel _Panel4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblBusiness")]
        private Label _LblBusiness;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox2")]
        private IconPictureBox _IconPictureBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel5")]
        private Panel _Panel5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblHPpending")]
        private Label _LblHPpending;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label4")]
        private Label _Label4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox3")]
        private IconPictureBox _IconPictureBox3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel7")]
        private Panel _Panel7;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label5")]
        private Label _Label5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconPictureBox4")]
        private IconPictureBox _IconPictureBox4;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Panel6")]
        private Panel _Panel6;
        /// <summary>
        /// Three table layout panels arrange the dashboard. A control placed in one of them takes
        /// its position from a cell, not from its own Location. Moving a tile means changing its
        /// row and column, not its coordinates.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TableLayoutPanel1")]
        private TableLayoutPanel _TableLayoutPanel1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label2")]
        private Label _Label2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TableLayoutPanel2")]
        private TableLayoutPanel _TableLayoutPanel2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox1")]
        private GroupBox _GroupBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TextBox1")]
        private TextBox _TextBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox2")]
        private GroupBox _GroupBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TextBox2")]
        private TextBox _TextBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("POSReportToolStripMenuItem")]
        private ToolStripMenuItem _POSReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PortfolioReportToolStripMenuItem")]
        private ToolStripMenuItem _PortfolioReportToolStripMenuItem;
        /// <summary>
        /// Several menu items share a base name and differ only by a trailing digit, for example
        /// POSReport, DueReport, BusinessDone and UserDefine. Each is a separate item that may sit
        /// under a different menu, so a change made to one does not carry over to its namesakes.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("EmiChequesToolStripMenuItem1")]
        private ToolStripMenuItem _EmiChequesToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("POSReportToolStripMenuItem1")]
        private ToolStripMenuItem _POSReportToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ClosedVehicleAccountToolStripMenuItem")]
        private ToolStripMenuItem _ClosedVehicleAccountToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TableLayoutPanel3")]
        private TableLayoutPanel _TableLayoutPanel3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("UserDefineToolStripMenuItem1")]
        private ToolStripMenuItem _UserDefineToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ByGroupToolStripMenuItem")]
        private ToolStripMenuItem _ByGroupToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ListToolStripMenuItem")]
        private ToolStripMenuItem _ListToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DealerToolStripMenuItem1")]
        private ToolStripMenuItem _DealerToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SoldToListToolStripMenuItem")]
        private ToolStripMenuItem _SoldToListToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("FindDuplicateVehicleAcToolStripMenuItem")]
        private ToolStripMenuItem _FindDuplicateVehicleAcToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("VehicleWithoutNumberToolStripMenuItem")]
        private ToolStripMenuItem _VehicleWithoutNumberToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChequeDepositToolStripMenuItem")]
        private ToolStripMenuItem _ChequeDepositToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChequeVoucherToolStripMenuItem")]
        private ToolStripMenuItem _ChequeVoucherToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PayInSlipToolStripMenuItem")]
        private ToolStripMenuItem _PayInSlipToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DepositedChequesToolStripMenuItem")]
        private ToolStripMenuItem _DepositedChequesToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChequesBalToolStripMenuItem")]
        private ToolStripMenuItem _ChequesBalToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ImportEmiEntriesToolStripMenuItem")]
        private ToolStripMenuItem _ImportEmiEntriesToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AllToolStripMenuItem")]
        private ToolStripMenuItem _AllToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ClosedToolStripMenuItem")]
        private ToolStripMenuItem _ClosedToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RunningToolStripMenuItem")]
        private ToolStripMenuItem _RunningToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblPendingCall")]
        private Label _LblPendingCall;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblVas")]
        private Label _LblVas;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("CustomToolStripMenuItem")]
        private ToolStripMenuItem _CustomToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("NormalToolStripMenuItem")]
        private ToolStripMenuItem _NormalToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("APISettingToolStripMenuItem")]
        private ToolStripMenuItem _APISettingToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SMSToolStripMenuItem")]
        private ToolStripMenuItem _SMSToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PendingToolStripMenuItem")]
        private ToolStripMenuItem _PendingToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SentToolStripMenuItem")]
        private ToolStripMenuItem _SentToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SMSCreationToolStripMenuItem")]
        private ToolStripMenuItem _SMSCreationToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PivotToolStripMenuItem")]
        private ToolStripMenuItem _PivotToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label6")]
        private Label _Label6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton3")]
        private IconButton _IconButton3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("EmiReportToolStripMenuItem")]
        private ToolStripMenuItem _EmiReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BusinessDoneToolStripMenuItem")]
        private ToolStripMenuItem _BusinessDoneToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DueReportToolStripMenuItem")]
        private ToolStripMenuItem _DueReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("MaintainanceToolStripMenuItem")]
        private ToolStripMenuItem _MaintainanceToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton5")]
        private IconButton _IconButton5;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BusinessDoneToolStripMenuItem1")]
        private ToolStripMenuItem _BusinessDoneToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RequestReportToolStripMenuItem")]
        private ToolStripMenuItem _RequestReportToolStripMenuItem;
        /// <summary>
        /// The flow layout panel places its children in sequence, so their order in its Controls
        /// collection decides where they appear. Inserting a control changes the position of every
        /// control after it.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("FlowLayoutPanel1")]
        private FlowLayoutPanel _FlowLayoutPanel1;
        /// <summary>
        /// Check box for the dashboard. Its name suggests it governs whether the dashboard is
        /// shown, but this declaration alone does not set that behaviour.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ChkDashboard")]
        private CheckBox _ChkDashboard;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BranchReportToolStripMenuItem")]
        private ToolStripMenuItem _BranchReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DueReportToolStripMenuItem1")]
        private ToolStripMenuItem _DueReportToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("RecoveryToolStripMenuItem")]
        private ToolStripMenuItem _RecoveryToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("BusinessDoneToolStripMenuItem2")]
        private ToolStripMenuItem _BusinessDoneToolStripMenuItem2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("POSReportToolStripMenuItem2")]
        private ToolStripMenuItem _POSReportToolStripMenuItem2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TimeGivenReportToolStripMenuItem")]
        private ToolStripMenuItem _TimeGivenReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("NPACasesToolStripMenuItem")]
        private ToolStripMenuItem _NPACasesToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("IconButton6")]
        private IconButton _IconButton6;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblSoldto")]
        private Label _LblSoldto;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LblTR")]
        private Label _LblTR;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AsignTaskToolStripMenuItem")]
        private ToolStripMenuItem _AsignTaskToolStripMenuItem;
        /// <summary>
        /// Four menu items keep their default numbered names, so nothing in the field name
        /// identifies the menu entry. The item text shown to the user is the only way to tell them
        /// apart.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem1")]
        private ToolStripMenuItem _ToolStripMenuItem1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem2")]
        private ToolStripMenuItem _ToolStripMenuItem2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem3")]
        private ToolStripMenuItem _ToolStripMenuItem3;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ToolStripMenuItem4")]
        private ToolStripMenuItem _ToolStripMenuItem4;
        /// <summary>
        /// List box on the main form. As a ListBox it shows one entry per item in its Items
        /// collection. Items added one at a time each cause a redraw unless the updates are wrapped
        /// in BeginUpdate and EndUpdate.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ListBox1")]
        private ListBox _ListBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("DisbursmentPendingToolStripMenuItem")]
        private ToolStripMenuItem _DisbursmentPendingToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("CheckBox1")]
        private CheckBox _CheckBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LoanEntriesNotPassedInAccountToolStripMenuItem")]
        private ToolStripMenuItem _LoanEntriesNotPassedInAccountToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("AllAddressToolStripMenuItem")]
        private ToolStripMenuItem _AllAddressToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("SeizingVoucherReportToolStripMenuItem")]
        private ToolStripMenuItem _SeizingVoucherReportToolStripMenuItem;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("CheckBox2")]
        private CheckBox _CheckBox2;
        /// <summary>
        /// Brush field for custom drawing. A Brush holds a GDI+ resource and should be disposed
        /// once it is no longer needed. Replacing this field without disposing the old brush leaves
        /// that resource to the finalizer.
        /// </summary>
        private Brush PBrush;

    }
}
