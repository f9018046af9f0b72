/*
 * Builds the account view for one account number and fills its information grid with one block per
 * person, vehicle or cheque. The constructor places six grid controls in their panels and tab
 * page, loads the customer data set through FinanceCal, and only then calls ExgridInfoLoad.
 * ExgridInfoLoad reads the vehicle, owner, hirer, G1, G2 and vaccount tables from
 * FinanceCal.GetDataSet and adds one ExgridInfo item per data row. Each item has a caption in cell
 * 1, a headline in cell 2, an optional photo in cell 3, and bold labels paired with values in the
 * cells after that. Forty hidden columns hold these cells, and a last GENERAL column carries the
 * layout string that arranges them for display.
 */
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using selrebex.EXGRIDLib;
using Microsoft.VisualBasic.CompilerServices;
using DaldeTo.My;

namespace DaldeTo
{
    public partial class HpAccount : Form
    {
        /// <summary>
        /// Shows the account acno: its six grids in their places, its customer data set and the
        /// information grid drawn from it.
        /// </summary>
        public HpAccount(string acno)
        {
            // Runs before any grid is created, so the panels and the tab page that receive the
            // grids below are already set up by the designer code.
            InitializeComponent();
            // Exgrid1 must exist before ExgridInfoLoad runs, because every caption cell there
            // first takes Exgrid1.Font. Each grid is docked with DockStyle.Fill, so it takes the
            // whole client area of its host and resizes with it.
            Exgrid1 = new exgrid { Dock = DockStyle.Fill };
            Panel10.Controls.Add(Exgrid1);
            ExgridTask = new exgrid { Dock = DockStyle.Fill };
            Panel7.Controls.Add(ExgridTask);
            ExgridUserDefine = new exgrid { Dock = DockStyle.Fill };
            Panel8.Controls.Add(ExgridUserDefine);
            ExgridOtherVehicle = new exgrid { Dock = DockStyle.Fill };
            // ExgridOtherVehicle goes into a tab page rather than a panel, so it is only visible
            // while that page is selected.
            TabPage5.Controls.Add(ExgridOtherVehicle);
            ExgridInfo = new exgrid { Dock = DockStyle.Fill };
            Panel14.Controls.Add(ExgridInfo);
            ExgridIrr = new exgrid { Dock = DockStyle.Fill };
            PanelIrr.Controls.Add(ExgridIrr);
            // The account number passed in is shown unchanged, and the same string is handed to
            // FinanceCal on the next line.
            LblAcno.Text = acno;
            // Acno is set in the initializer so that FillCustomerDataset, called next, already
            // knows the account to load. ExgridInfoLoad reads its data only through
            // FinanceCal.GetDataSet, so the order of these three calls must be kept.
            FinanceCal = new LorveVio.CustomFunction.FinanceFunction { Acno = acno };
            FinanceCal.FillCustomerDataset();
            // Called last, once ExgridInfo and Exgrid1 exist and the data set has been filled.
            ExgridInfoLoad();
        }

        /// <summary>
        /// Fills ExgridInfo from FinanceCal.GetDataSet, one item per data row, in a fixed section
        /// order: vehicle, owner, co-borrower from the hirer table, G1, G2, then cheque rows from
        /// vaccount. All work happens between BeginUpdate and EndUpdate. If a step throws, for
        /// example a DataRow without a named column throws ArgumentException, EndUpdate is not
        /// reached and no later item is added.
        /// </summary>
        public void ExgridInfoLoad()
        {
            exgrid exgrid = ExgridInfo;
            // BeginUpdate holds back repainting while columns and items are built. It is paired
            // with the EndUpdate call at the very end of this method, so the grid redraws once.
            exgrid.BeginUpdate();
            exgrid.ColumnAutoResize = true;
            exgrid.AutoSearch = true;
            // Column headers are hidden, so the user sees only the cell blocks arranged by the
            // GENERAL column, not the forty column captions.
            exgrid.HeaderVisible = false;
            // The item height of 190 leaves room for the photos, which are sized 180 high in cell
            // 3.
            exgrid.DefaultItemHeight = 190;
            exgrid.DrawGridLines = GridLinesEnum.exAllLines;
            var columns = exgrid.Columns;
            // Clearing first means the only columns are the forty made by the loop below plus
            // GENERAL. The cell indexes used by every section refer to these.
            columns.Clear();
            // Adds forty columns named "1" through "40", each hidden. They only hold cell data,
            // which the GENERAL column arranges. The checked increment cannot overflow, because i
            // stops at 41.
            int i = 1;
            do
            {
                columns.Add(Conversions.ToString(i)).Visible = false;
                i = checked(i + 1);
            }
            while (i <= 40);

            // Drops only the local reference; the grid keeps its columns.
            columns = null;

            // Vechile Information
            if (FinanceCal.GetDataSet.Tables[("vehicle")].Columns.Count > 0)
            {
                // The Columns.Count test above still lets through a table that has a schema but no
                // rows, and this loop then adds nothing. DataTableCollection's string indexer
                // returns null for an unknown table name, so a data set without a vehicle table
                // fails at .Columns before this loop.
                foreach (DataRow dr in FinanceCal.GetDataSet.Tables["vehicle"].Rows)
                {
                    var itms = exgrid.Items;
                    // AddItem returns the handle of the new item. Every following set_ call passes
                    // that handle with a cell index to address one cell of this item.
                    int itm = itms.AddItem("");
                    // Cell 1 of every item holds the section caption, so the blocks of different
                    // sections can be told apart.
                    itms.set_CellValue(itm, 1, "Vehicle Information");
                    itms.set_CellFont(itm, 1, Exgrid1.Font);
                    var x = new Font("Arial", 9f, FontStyle.Regular);
                    // The Exgrid1 font set just above is replaced here, so the caption ends in
                    // Arial 9. It becomes bold through set_CellBold a few lines down.
                    itms.set_CellFont(itm, 1, x);
                    // Vehicle, co-borrower and guarantor captions use Wheat text on DarkGray. The
                    // owner caption uses White.
                    itms.set_CellForeColor(itm, 1, Color.Wheat);
                    itms.set_CellBackColor(itm, 1, Color.DarkGray);
                    itms.set_CellHAlignment(itm, 1, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 1, true);

                    // Cell 2 holds the headline of the block: the vehicle number, centered, bold,
                    // in Arial 10.
                    itms.set_CellValue(itm, 2, dr["Vehicle_no"].ToString());
                    itms.set_CellHAlignment(itm, 2, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 2, true);
                    itms.set_CellFont(itm, 2, new Font("Arial", 10f, FontStyle.Regular));

                    // Labels sit in even cells from 4 and are marked exHTML so that their <b> tags
                    // render as bold text. Each label's value goes in the next odd cell, for
                    // example the label in 4 and engine in 5.
                    itms.set_CellValue(itm, 4, "<b>Engine No.:</b>");
                    itms.set_CellValueFormat(itm, 4, ValueFormatEnum.exHTML);
                    // Value cells that are not marked exHTML show their text as it is.
                    // DBNull.ToString gives an empty string, so a null database value shows as a
                    // blank cell.
                    itms.set_CellValue(itm, 5, dr["engine"].ToString());

                    itms.set_CellValue(itm, 6, "<b>Chassis No.:</b>");
                    itms.set_CellValueFormat(itm, 6, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 7, dr["chassis"].ToString());

                    itms.set_CellValue(itm, 8, "<b>Trolly No.:</b>");
                    itms.set_CellValueFormat(itm, 8, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 9, dr["trollyno"].ToString());

                    itms.set_CellValue(itm, 10, "<b>Model:</b>");
                    itms.set_CellValueFormat(itm, 10, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 11, dr["model"].ToString());

                    // The model value in cell 11 is marked exHTML, so any markup inside the model
                    // text is rendered rather than shown literally.
                    itms.set_CellValueFormat(itm, 11, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 12, "<b>Permit No.:</b>");
                    itms.set_CellValueFormat(itm, 12, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 13, dr["permit"].ToString());

                    itms.set_CellValue(itm, 14, "<b>Permit Expiry.:</b>");
                    itms.set_CellValueFormat(itm, 14, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 15, dr["dtpermit"].ToString());

                    itms.set_CellValue(itm, 16, "<b>Tax Valid to.:</b>");
                    itms.set_CellValueFormat(itm, 16, ValueFormatEnum.exHTML);
                    // Two values share cell 17, with a bold HTML label between them. For tax date
                    // T and green tax G the cell holds T, spaces, a slash, the bold "Green Tax :"
                    // label and then G. Cell 17 is marked exHTML on the next line so that the
                    // label renders.
                    itms.set_CellValue(itm, 17, dr["dttax"].ToString() + "      /      <b>Green Tax :  </b>" + dr["gtax"].ToString());
                    itms.set_CellValueFormat(itm, 17, ValueFormatEnum.exHTML);

                    itms.set_CellValue(itm, 18, "<b>Fitness No.:</b>");
                    itms.set_CellValueFormat(itm, 18, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 19, dr["fitness"].ToString());

                    itms.set_CellValue(itm, 20, "<b>Fitness Expiry.:</b>");
                    itms.set_CellValueFormat(itm, 20, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 21, dr["dtfitness"].ToString());

                    itms.set_CellValue(itm, 22, "<b>Insurance No.:</b>");
                    itms.set_CellValueFormat(itm, 22, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 23, dr["icname"].ToString());

                    itms.set_CellValue(itm, 24, "<b>Insurance No.:</b>");
                    itms.set_CellValueFormat(itm, 24, ValueFormatEnum.exHTML);
                    // Cell 25 joins icno and icdt around a bold "Expiry :" label, in the same way
                    // as cell 17.
                    itms.set_CellValue(itm, 25, dr["icno"].ToString() + "      /     <b>Expiry :  </b>" + dr["icdt"].ToString());
                    itms.set_CellValueFormat(itm, 25, ValueFormatEnum.exHTML);


                    itms.set_CellValue(itm, 26, "<b>Body Color:</b>");
                    itms.set_CellValueFormat(itm, 26, ValueFormatEnum.exHTML);
                    // Body colour and regdt share cell 27, separated by a bold "Reg Date :" label.
                    itms.set_CellValue(itm, 27, dr["bcolor"].ToString() + "      /    <b>Reg Date :  </b>" + dr["regdt"].ToString());
                    itms.set_CellValueFormat(itm, 27, ValueFormatEnum.exHTML);

                    itms.set_CellValue(itm, 28, "<b>RTO Zone:</b>");
                    itms.set_CellValueFormat(itm, 28, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 29, dr["RTOZONE"].ToString());


                    itms.set_CellValue(itm, 30, "<b>HPA :</b>");
                    itms.set_CellValueFormat(itm, 30, ValueFormatEnum.exHTML);
                    // The HPC column is shown next to the HPA label.
                    itms.set_CellValue(itm, 31, dr["HPC"].ToString());

                    itms.set_CellValue(itm, 32, "<b>Type :</b>");
                    itms.set_CellValueFormat(itm, 32, ValueFormatEnum.exHTML);
                    // vname in cell 33 is the last vehicle cell. Vehicle items leave cells 34 to
                    // 39 empty.
                    itms.set_CellValue(itm, 33, dr["vname"].ToString());

                    // Drops only the local reference; the item stays in the grid.
                    itms = null;
                }
            }

            // Owner Information
            if (FinanceCal.GetDataSet.Tables[("owner")].Columns.Count > 0)
            {
                foreach (DataRow dr in FinanceCal.GetDataSet.Tables["owner"].Rows)
                {
                    // One owner item is added per owner row, with the same caption, headline and
                    // photo cells as the other person sections.
                    var itms = exgrid.Items;
                    int itm = itms.AddItem("");
                    itms.set_CellValue(itm, 1, "Owner Information");
                    itms.set_CellFont(itm, 1, Exgrid1.Font);
                    var x = new Font("Arial", 9f, FontStyle.Regular);
                    itms.set_CellFont(itm, 1, x);
                    // White caption text sets the owner block apart from the Wheat captions of the
                    // other sections.
                    itms.set_CellForeColor(itm, 1, Color.White);
                    itms.set_CellBackColor(itm, 1, Color.DarkGray);
                    itms.set_CellHAlignment(itm, 1, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 1, true);

                    // The photo path is the PhotoPath setting followed by "P1" and the row id,
                    // with no separator or extension added. With id 42 the file name part is
                    // "P142". The co-borrower and guarantor sections build the path the same way,
                    // so rows with equal ids read the same file.
                    string imgPath = MySettingsProperty.Settings.PhotoPath + "P1" + dr["id"].ToString();

                    // When no file exists at that path, cell 3 stays empty and gets no size or
                    // alignment.
                    if (System.IO.File.Exists(imgPath))
                    {
                        // The 120 by 180 picture size fits inside the item height of 190 set at
                        // the top of the method.
                        itms.set_CellPictureHeight(itm, 3, 180);
                        itms.set_CellPictureWidth(itm, 3, 120);
                        itms.set_CellPicture(itm, 3, itms.get_CellToolTip(itm, 3));
                        // Image.FromFile keeps the file locked until the image is disposed, and
                        // the using block disposes it once the picture has been set. A file that
                        // exists but is not a readable image makes FromFile throw, which ends the
                        // load here.
                        using (var img = Image.FromFile(imgPath))
                        {
                            itms.set_CellPicture(itm, 3, ProjectFunction.IPDH.GetIPictureDisp(img));
                        }
                        itms.set_CellHAlignment(itm, 3, AlignmentEnum.CenterAlignment);
                    }

                    // The headline joins aname, so and father with single spaces and passes the
                    // result as a char array to ProperCase. Concatenating object and string turns
                    // DBNull into an empty string, so a null so leaves aname, two spaces, then
                    // father.
                    itms.set_CellValue(itm, 2, ProjectFunction.ProperCase(Conversions.ToCharArrayRankOne(dr["aname"] + " " + dr["so"] + " " + dr["father"])));
                    itms.set_CellHAlignment(itm, 2, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 2, true);
                    itms.set_CellFont(itm, 2, new Font("Arial", 10f, FontStyle.Regular));

                    // Owner items hold the address block in cells 4 to 21 and contacts and other
                    // details in cells 22 to 39. The co-borrower and guarantor sections use the
                    // same indexes, so their blocks line up.
                    itms.set_CellValue(itm, 4, "<b>House No.:</b>");
                    itms.set_CellValueFormat(itm, 4, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 5, dr["houseno"].ToString());

                    itms.set_CellValue(itm, 6, "<b>Survey No:</b>");
                    itms.set_CellValueFormat(itm, 6, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 7, dr["surveyno"].ToString());

                    itms.set_CellValue(itm, 8, "<b>Area:</b>");
                    itms.set_CellValueFormat(itm, 8, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 9, dr["areaname"].ToString());

                    itms.set_CellValue(itm, 10, "<b>Address:</b>");
                    itms.set_CellValueFormat(itm, 10, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 11, dr["address"].ToString());
                    // The address value is marked exHTML, so markup inside the stored address is
                    // rendered.
                    itms.set_CellValueFormat(itm, 11, ValueFormatEnum.exHTML);

                    itms.set_CellValue(itm, 12, "<b>Taluq:</b>");
                    itms.set_CellValueFormat(itm, 12, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 13, dr["taluq"].ToString());

                    itms.set_CellValue(itm, 14, "<b>Distric:</b>");
                    itms.set_CellValueFormat(itm, 14, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 15, dr["district"].ToString());

                    itms.set_CellValue(itm, 16, "<b>City:</b>");
                    itms.set_CellValueFormat(itm, 16, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 17, dr["city"].ToString());

                    itms.set_CellValue(itm, 18, "<b>State :</b>");
                    itms.set_CellValueFormat(itm, 18, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 19, dr["state"].ToString());

                    itms.set_CellValue(itm, 20, "<b>Zipcode :</b>");
                    itms.set_CellValueFormat(itm, 20, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 21, dr["zipcode"].ToString());


                    itms.set_CellValue(itm, 22, "<b>Mobile No.:</b>");
                    itms.set_CellValueFormat(itm, 22, ValueFormatEnum.exHTML);
                    // The three numbers are joined with " / ". Null phones leave bare separators:
                    // mobile M with ph1 and ph2 null shows "M /  / ".
                    itms.set_CellValue(itm, 23, dr["Mobile"].ToString() + " / " + dr["ph1"].ToString() + " / " + dr["ph2"].ToString());

                    itms.set_CellValue(itm, 24, "<b>Other Vehicle:</b>");
                    itms.set_CellValueFormat(itm, 24, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 25, dr["v_no"].ToString());

                    itms.set_CellValue(itm, 26, "<b>Work</b>");
                    itms.set_CellValueFormat(itm, 26, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 27, dr["owork"].ToString());

                    itms.set_CellValue(itm, 28, "<b>House</b>");
                    itms.set_CellValueFormat(itm, 28, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 29, dr["ownhouse"].ToString());

                    itms.set_CellValue(itm, 30, "<b>Aadhar :</b>");
                    itms.set_CellValueFormat(itm, 30, ValueFormatEnum.exHTML);
                    // uniqueid is shown next to the Aadhar label.
                    itms.set_CellValue(itm, 31, dr["uniqueid"].ToString());

                    itms.set_CellValue(itm, 32, "<b>Location :</b>");
                    itms.set_CellValueFormat(itm, 32, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 33, dr["location"].ToString());

                    itms.set_CellValue(itm, 34, "<b>Village :</b>");
                    itms.set_CellValueFormat(itm, 34, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 35, dr["village"].ToString());

                    itms.set_CellValue(itm, 36, "<b>DOB :</b>");
                    itms.set_CellValueFormat(itm, 36, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 37, dr["dob"].ToString());

                    itms.set_CellValue(itm, 38, "<b>Email :</b>");
                    itms.set_CellValueFormat(itm, 38, ValueFormatEnum.exHTML);
                    // Email in cell 39 fills the last value cell, so owner items use every cell
                    // from 1 to 39.
                    itms.set_CellValue(itm, 39, dr["email"].ToString());

                    itms = null;
                }
            }

            // Hirer Information
            if (FinanceCal.GetDataSet.Tables[("hirer")].Columns.Count > 0 & !ReferenceEquals(HirerNo, OwnerName))
            {
                // This section, like G1 and G2 below, runs only when HirerNo and OwnerName are not
                // the same object reference. ReferenceEquals compares identity, so two distinct
                // strings with equal text still let it run, while both being null skips it. The &
                // operator evaluates both sides every time, so the table lookup happens even when
                // the reference test is false.
                foreach (DataRow dr in FinanceCal.GetDataSet.Tables["hirer"].Rows)
                {
                    var itms = exgrid.Items;
                    int itm = itms.AddItem("");
                    // Rows of the hirer table are captioned as co-borrowers.
                    itms.set_CellValue(itm, 1, "Co-Borrower Information");
                    itms.set_CellFont(itm, 1, Exgrid1.Font);
                    var x = new Font("Arial", 9f, FontStyle.Regular);
                    itms.set_CellFont(itm, 1, x);
                    itms.set_CellForeColor(itm, 1, Color.Wheat);
                    itms.set_CellBackColor(itm, 1, Color.DarkGray);
                    itms.set_CellHAlignment(itm, 1, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 1, true);
                    // Here the headline is written before the photo check, while the owner section
                    // writes it after. The order of writes does not matter, because each call
                    // addresses its own cell.
                    itms.set_CellValue(itm, 2, ProjectFunction.ProperCase(Conversions.ToCharArrayRankOne(dr["aname"] + " " + dr["so"] + " " + dr["father"])));
                    itms.set_CellHAlignment(itm, 2, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 2, true);
                    itms.set_CellFont(itm, 2, new Font("Arial", 10f, FontStyle.Regular));

                    string imgPath = MySettingsProperty.Settings.PhotoPath + "P1" + dr["id"].ToString();

                    if (System.IO.File.Exists(imgPath))
                    {
                        itms.set_CellPictureHeight(itm, 3, 180);
                        itms.set_CellPictureWidth(itm, 3, 120);
                        itms.set_CellPicture(itm, 3, itms.get_CellToolTip(itm, 3));
                        using (var img = Image.FromFile(imgPath))
                        {
                            itms.set_CellPicture(itm, 3, ProjectFunction.IPDH.GetIPictureDisp(img));
                        }
                        itms.set_CellHAlignment(itm, 3, AlignmentEnum.CenterAlignment);
                    }
                    // Address cells use the same indexes as the owner block.
                    itms.set_CellValue(itm, 4, "<b>House No.:</b>");
                    itms.set_CellValueFormat(itm, 4, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 5, dr["houseno"].ToString());

                    itms.set_CellValue(itm, 6, "<b>Survey No:</b>");
                    itms.set_CellValueFormat(itm, 6, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 7, dr["surveyno"].ToString());

                    itms.set_CellValue(itm, 8, "<b>Area:</b>");
                    itms.set_CellValueFormat(itm, 8, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 9, dr["areaname"].ToString());

                    itms.set_CellValue(itm, 10, "<b>Address:</b>");
                    itms.set_CellValueFormat(itm, 10, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 11, dr["address"].ToString());
                    itms.set_CellValueFormat(itm, 11, ValueFormatEnum.exHTML);

                    itms.set_CellValue(itm, 12, "<b>Taluq:</b>");
                    itms.set_CellValueFormat(itm, 12, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 13, dr["taluq"].ToString());

                    itms.set_CellValue(itm, 14, "<b>Distric:</b>");
                    itms.set_CellValueFormat(itm, 14, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 15, dr["district"].ToString());

                    itms.set_CellValue(itm, 16, "<b>City:</b>");
                    itms.set_CellValueFormat(itm, 16, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 17, dr["city"].ToString());

                    itms.set_CellValue(itm, 18, "<b>State :</b>");
                    itms.set_CellValueFormat(itm, 18, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 19, dr["state"].ToString());

                    itms.set_CellValue(itm, 20, "<b>Zipcode :</b>");
                    itms.set_CellValueFormat(itm, 20, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 21, dr["zipcode"].ToString());


                    itms.set_CellValue(itm, 22, "<b>Mobile No.:</b>");
                    itms.set_CellValueFormat(itm, 22, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 23, dr["Mobile"].ToString() + " / " + dr["ph1"].ToString() + " / " + dr["ph2"].ToString());

                    itms.set_CellValue(itm, 24, "<b>Other Vehicle:</b>");
                    itms.set_CellValueFormat(itm, 24, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 25, dr["v_no"].ToString());

                    itms.set_CellValue(itm, 26, "<b>Work</b>");
                    itms.set_CellValueFormat(itm, 26, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 27, dr["owork"].ToString());

                    itms.set_CellValue(itm, 28, "<b>House</b>");
                    itms.set_CellValueFormat(itm, 28, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 29, dr["ownhouse"].ToString());

                    itms.set_CellValue(itm, 30, "<b>Aadhar :</b>");
                    itms.set_CellValueFormat(itm, 30, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 31, dr["uniqueid"].ToString());

                    itms.set_CellValue(itm, 32, "<b>Location :</b>");
                    itms.set_CellValueFormat(itm, 32, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 33, dr["location"].ToString());

                    itms.set_CellValue(itm, 34, "<b>Village :</b>");
                    itms.set_CellValueFormat(itm, 34, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 35, dr["village"].ToString());

                    itms.set_CellValue(itm, 36, "<b>Dealer :</b>");
                    itms.set_CellValueFormat(itm, 36, ValueFormatEnum.exHTML);
                    // Dealer comes from LblDealer on the form, not from the row. Every co-borrower
                    // item shows whatever that label holds at the moment ExgridInfoLoad runs.
                    itms.set_CellValue(itm, 37, LblDealer.Text);

                    itms.set_CellValue(itm, 38, "<b>DOB :</b>");
                    itms.set_CellValueFormat(itm, 38, ValueFormatEnum.exHTML);
                    // Because cell 37 holds the dealer, DOB and email share cell 39 around a bold
                    // "Email :" label. Cell 39 is marked exHTML below so that the label renders.
                    itms.set_CellValue(itm, 39, dr["dob"].ToString() + "      /      <b>Email :  </b>" + dr["email"].ToString());
                    itms.set_CellValueFormat(itm, 39, ValueFormatEnum.exHTML);

                    itms = null;
                }
            }

            // Gurantor Information
            if (FinanceCal.GetDataSet.Tables[("G1")].Columns.Count > 0 & !ReferenceEquals(HirerNo, OwnerName))
            {
                // G1 rows get the guarantor caption and the same cell layout as owner items, cells
                // 4 to 39 included.
                foreach (DataRow dr in FinanceCal.GetDataSet.Tables["G1"].Rows)
                {
                    var itms = exgrid.Items;
                    int itm = itms.AddItem("");
                    // Only the caption text distinguishes this block from the G2 block further
                    // down.
                    itms.set_CellValue(itm, 1, "Gurantor Information");
                    itms.set_CellFont(itm, 1, Exgrid1.Font);
                    var x = new Font("Arial", 9f, FontStyle.Regular);
                    itms.set_CellFont(itm, 1, x);
                    itms.set_CellForeColor(itm, 1, Color.Wheat);
                    itms.set_CellBackColor(itm, 1, Color.DarkGray);
                    itms.set_CellHAlignment(itm, 1, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 1, true);

                    itms.set_CellValue(itm, 2, ProjectFunction.ProperCase(Conversions.ToCharArrayRankOne(dr["aname"] + " " + dr["so"] + " " + dr["father"])));
                    itms.set_CellHAlignment(itm, 2, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 2, true);
                    itms.set_CellFont(itm, 2, new Font("Arial", 10f, FontStyle.Regular));

                    string imgPath = MySettingsProperty.Settings.PhotoPath + "P1" + dr["id"].ToString();

                    if (System.IO.File.Exists(imgPath))
                    {
                        itms.set_CellPictureHeight(itm, 3, 180);
                        itms.set_CellPictureWidth(itm, 3, 120);
                        itms.set_CellPicture(itm, 3, itms.get_CellToolTip(itm, 3));
                        using (var img = Image.FromFile(imgPath))
                        {
                            itms.set_CellPicture(itm, 3, ProjectFunction.IPDH.GetIPictureDisp(img));
                        }
                        itms.set_CellHAlignment(itm, 3, AlignmentEnum.CenterAlignment);
                    }

                    itms.set_CellValue(itm, 4, "<b>House No.:</b>");
                    itms.set_CellValueFormat(itm, 4, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 5, dr["houseno"].ToString());

                    itms.set_CellValue(itm, 6, "<b>Survey No:</b>");
                    itms.set_CellValueFormat(itm, 6, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 7, dr["surveyno"].ToString());

                    itms.set_CellValue(itm, 8, "<b>Area:</b>");
                    itms.set_CellValueFormat(itm, 8, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 9, dr["areaname"].ToString());

                    itms.set_CellValue(itm, 10, "<b>Address:</b>");
                    itms.set_CellValueFormat(itm, 10, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 11, dr["address"].ToString());
                    itms.set_CellValueFormat(itm, 11, ValueFormatEnum.exHTML);

                    itms.set_CellValue(itm, 12, "<b>Taluq:</b>");
                    itms.set_CellValueFormat(itm, 12, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 13, dr["taluq"].ToString());

                    itms.set_CellValue(itm, 14, "<b>Distric:</b>");
                    itms.set_CellValueFormat(itm, 14, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 15, dr["district"].ToString());

                    itms.set_CellValue(itm, 16, "<b>City:</b>");
                    itms.set_CellValueFormat(itm, 16, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 17, dr["city"].ToString());

                    itms.set_CellValue(itm, 18, "<b>State :</b>");
                    itms.set_CellValueFormat(itm, 18, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 19, dr["state"].ToString());

                    itms.set_CellValue(itm, 20, "<b>Zipcode :</b>");
                    itms.set_CellValueFormat(itm, 20, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 21, dr["zipcode"].ToString());


                    itms.set_CellValue(itm, 22, "<b>Mobile No.:</b>");
                    itms.set_CellValueFormat(itm, 22, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 23, dr["Mobile"].ToString() + " / " + dr["ph1"].ToString() + " / " + dr["ph2"].ToString());

                    itms.set_CellValue(itm, 24, "<b>Other Vehicle:</b>");
                    itms.set_CellValueFormat(itm, 24, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 25, dr["v_no"].ToString());

                    itms.set_CellValue(itm, 26, "<b>Work</b>");
                    itms.set_CellValueFormat(itm, 26, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 27, dr["owork"].ToString());

                    itms.set_CellValue(itm, 28, "<b>House</b>");
                    itms.set_CellValueFormat(itm, 28, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 29, dr["ownhouse"].ToString());

                    itms.set_CellValue(itm, 30, "<b>Aadhar :</b>");
                    itms.set_CellValueFormat(itm, 30, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 31, dr["uniqueid"].ToString());

                    itms.set_CellValue(itm, 32, "<b>Location :</b>");
                    itms.set_CellValueFormat(itm, 32, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 33, dr["location"].ToString());

                    itms.set_CellValue(itm, 34, "<b>Village :</b>");
                    itms.set_CellValueFormat(itm, 34, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 35, dr["village"].ToString());

                    itms.set_CellValue(itm, 36, "<b>DOB :</b>");
                    itms.set_CellValueFormat(itm, 36, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 37, dr["dob"].ToString());

                    itms.set_CellValue(itm, 38, "<b>Email :</b>");
                    itms.set_CellValueFormat(itm, 38, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 39, dr["email"].ToString());

                    itms = null;
                }
            }

            // G2 uses the same HirerNo and OwnerName identity test as the hirer and G1 sections. A
            // data set without a G2 table fails at the lookup regardless of that test, because &
            // evaluates both sides.
            if (FinanceCal.GetDataSet.Tables[("G2")].Columns.Count > 0 & !ReferenceEquals(HirerNo, OwnerName))
            {
                foreach (DataRow dr in FinanceCal.GetDataSet.Tables["G2"].Rows)
                {
                    var itms = exgrid.Items;
                    int itm = itms.AddItem("");
                    // The caption marks these rows as the second guarantor. Everything else in the
                    // block matches G1.
                    itms.set_CellValue(itm, 1, "Gurantor 2 Information");
                    itms.set_CellFont(itm, 1, Exgrid1.Font);
                    var x = new Font("Arial", 9f, FontStyle.Regular);
                    itms.set_CellFont(itm, 1, x);
                    itms.set_CellForeColor(itm, 1, Color.Wheat);
                    itms.set_CellBackColor(itm, 1, Color.DarkGray);
                    itms.set_CellHAlignment(itm, 1, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 1, true);

                    itms.set_CellValue(itm, 2, ProjectFunction.ProperCase(Conversions.ToCharArrayRankOne(dr["aname"] + " " + dr["so"] + " " + dr["father"])));
                    itms.set_CellHAlignment(itm, 2, AlignmentEnum.CenterAlignment);
                    itms.set_CellBold(itm, 2, true);
                    itms.set_CellFont(itm, 2, new Font("Arial", 10f, FontStyle.Regular));

                    string imgPath = MySettingsProperty.Settings.PhotoPath + "P1" + dr["id"].ToString();

                    if (System.IO.File.Exists(imgPath))
                    {
                        itms.set_CellPictureHeight(itm, 3, 180);
                        itms.set_CellPictureWidth(itm, 3, 120);
                        itms.set_CellPicture(itm, 3, itms.get_CellToolTip(itm, 3));
                        using (var img = Image.FromFile(imgPath))
                        {
                            itms.set_CellPicture(itm, 3, ProjectFunction.IPDH.GetIPictureDisp(img));
                        }
                        itms.set_CellHAlignment(itm, 3, AlignmentEnum.CenterAlignment);
                    }

                    itms.set_CellValue(itm, 4, "<b>House No.:</b>");
                    itms.set_CellValueFormat(itm, 4, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 5, dr["houseno"].ToString());

                    itms.set_CellValue(itm, 6, "<b>Survey No:</b>");
                    itms.set_CellValueFormat(itm, 6, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 7, dr["surveyno"].ToString());

                    itms.set_CellValue(itm, 8, "<b>Area:</b>");
                    itms.set_CellValueFormat(itm, 8, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 9, dr["areaname"].ToString());

                    itms.set_CellValue(itm, 10, "<b>Address:</b>");
                    itms.set_CellValueFormat(itm, 10, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 11, dr["address"].ToString());
                    itms.set_CellValueFormat(itm, 11, ValueFormatEnum.exHTML);

                    itms.set_CellValue(itm, 12, "<b>Taluq:</b>");
                    itms.set_CellValueFormat(itm, 12, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 13, dr["taluq"].ToString());

                    itms.set_CellValue(itm, 14, "<b>Distric:</b>");
                    itms.set_CellValueFormat(itm, 14, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 15, dr["district"].ToString());

                    itms.set_CellValue(itm, 16, "<b>City:</b>");
                    itms.set_CellValueFormat(itm, 16, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 17, dr["city"].ToString());

                    itms.set_CellValue(itm, 18, "<b>State :</b>");
                    itms.set_CellValueFormat(itm, 18, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 19, dr["state"].ToString());

                    itms.set_CellValue(itm, 20, "<b>Zipcode :</b>");
                    itms.set_CellValueFormat(itm, 20, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 21, dr["zipcode"].ToString());


                    itms.set_CellValue(itm, 22, "<b>Mobile No.:</b>");
                    itms.set_CellValueFormat(itm, 22, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 23, dr["Mobile"].ToString() + " / " + dr["ph1"].ToString() + " / " + dr["ph2"].ToString());

                    itms.set_CellValue(itm, 24, "<b>Other Vehicle:</b>");
                    itms.set_CellValueFormat(itm, 24, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 25, dr["v_no"].ToString());

                    itms.set_CellValue(itm, 26, "<b>Work</b>");
                    itms.set_CellValueFormat(itm, 26, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 27, dr["owork"].ToString());

                    itms.set_CellValue(itm, 28, "<b>House</b>");
                    itms.set_CellValueFormat(itm, 28, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 29, dr["ownhouse"].ToString());

                    itms.set_CellValue(itm, 30, "<b>Aadhar :</b>");
                    itms.set_CellValueFormat(itm, 30, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 31, dr["uniqueid"].ToString());

                    itms.set_CellValue(itm, 32, "<b>Location :</b>");
                    itms.set_CellValueFormat(itm, 32, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 33, dr["location"].ToString());

                    itms.set_CellValue(itm, 34, "<b>Village :</b>");
                    itms.set_CellValueFormat(itm, 34, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 35, dr["village"].ToString());

                    itms.set_CellValue(itm, 36, "<b>DOB :</b>");
                    itms.set_CellValueFormat(itm, 36, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 37, dr["dob"].ToString());

                    itms.set_CellValue(itm, 38, "<b>Email :</b>");
                    itms.set_CellValueFormat(itm, 38, ValueFormatEnum.exHTML);
                    itms.set_CellValue(itm, 39, dr["email"].ToString());

                    itms = null;
                }
            }
            // Vaccount Information

            if (FinanceCal.GetDataSet.Tables[("VACCOUNT")].Columns.Count > 0)
            {
                // The check above looks the table up as "VACCOUNT" and this loop as "vaccount".
                // DataTableCollection name lookup falls back to ignoring case when only one table
                // matches, so both reach the same table.
                foreach (DataRow dr in FinanceCal.GetDataSet.Tables[("vaccount")].Rows)
                {
                    // A null cheques value becomes an empty string here and is skipped by the test
                    // below.
                    string cheq = dr["cheques"].ToString();
                    // Only rows with a non-empty cheques value produce an item. Other vaccount
                    // rows add nothing.
                    if (!string.IsNullOrEmpty(cheq))
                    {
                        var itms = exgrid.Items;
                        int itm = itms.AddItem("");
                        itms.set_CellValue(itm, 1, "Cheque Information");
                        itms.set_CellFont(itm, 1, Exgrid1.Font);
                        var x = new Font("Arial", 9f, FontStyle.Regular);
                        itms.set_CellFont(itm, 1, x);
                        itms.set_CellForeColor(itm, 1, Color.Wheat);
                        itms.set_CellBackColor(itm, 1, Color.DarkGray);
                        itms.set_CellHAlignment(itm, 1, AlignmentEnum.CenterAlignment);
                        itms.set_CellBold(itm, 1, true);

                        // The cheque text is the headline in cell 2. Cells 3 to 39 of a cheque
                        // item stay empty.
                        itms.set_CellValue(itm, 2, cheq);
                        itms.set_CellHAlignment(itm, 2, AlignmentEnum.CenterAlignment);
                        itms.set_CellBold(itm, 2, true);
                        itms.set_CellFont(itm, 2, new Font("Arial", 10f, FontStyle.Regular));

                        itms = null;
                    }
                }
            }

            // GENERAL is added after all items and is the only visible column. Its layout string
            // arranges the cells of the hidden columns for every item.
            var cc = exgrid.Columns.Add("GENERAL");
            // The same layout string goes to the column's FormatLevel and, through set_Def, to the
            // default cell format level, so header and cells share one arrangement. It refers to
            // cells by the indexes used above: 1, 2, 3, the label groups 4 to 20 and 22 to 38, the
            // value groups 5 to 21 and 23 to 39, and 40. Moving a field to another cell means
            // editing this string as well.
            cc.FormatLevel = "18;1[bg=RGB(230,230,230)]/17;2[bg=RGB(230,230,230)]/(3:130,(4/6/8/10/12/14/16/18/20):150,(5/7/9/11/13/15/17/19/21),(22/24/26/28/30/32/34/36/38):150,(23/25/27/29/31/33/35/37/39):350/4;40)";
            cc.set_Def(DefColumnEnum.exCellFormatLevel, "18;1[bg=RGB(230,230,230)]/17;2[bg=RGB(230,230,230)]/(3:130,(4/6/8/10/12/14/16/18/20):150,(5/7/9/11/13/15/17/19/21),(22/24/26/28/30/32/34/36/38):150,(23/25/27/29/31/33/35/37/39):350/4;40)");
            cc = null;
            // Ends the update started at the top, so the grid repaints once with all sections in
            // place.
            exgrid.EndUpdate();
            exgrid = null;
        }
    }
}
