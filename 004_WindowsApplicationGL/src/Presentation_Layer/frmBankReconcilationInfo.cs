/*
 * Collects an as-of date and one or more cash account numbers, checks them, and opens the bank
 * reconciliation window with them. On construction it loads the year-end-close and setup records
 * and binds the account combo to a range of the chart of accounts. Pressing Ok runs the checks in
 * a fixed order, and each one stops at the first failure with a message and focus on the offending
 * control. It then checks that the prior year was closed, packs the input into an Options object,
 * shows frmBankReconcilation modally and closes this form once that window returns.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilationInfo : C1RibbonForm
    {
        /// <summary>
        /// Controller behind every data load on this form; it is created in the constructor before
        /// initData and initCmbCashAccountNumber use it.
        /// </summary>
        readonly GLController glc;
        /// <summary>
        /// Accounts bound to the combo and searched by isCmbCashAccountNumberInvalid. It stays null
        /// when no group rows come back, and the combo is then left unbound.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        GLYearEndCloseTable glYearEndClose;
        GLSetupTable glSetup;
		string fileNameToDelete;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Order matters: glc must exist before initData, and InitializeComponent must create the
        /// controls before initFormControllers touches them.
        /// </summary>
        public frmBankReconcilationInfo()
        {
            glc = new GLController();
            glYearEndClose = null;
            glSetup = null;
            fileNameToDelete = string.Empty;
            InitializeComponent();
            initData();
            initFormControllers();
        }

        private void initData()
        {
            // Both records are read later by yearEndClose when Ok is pressed.
            glYearEndClose = glc.populateGLYearEndClose();
            glSetup = glc.populateGLSetup();
        }

        private void initFormControllers()
        {
            // Replaces the designer's default date with DBNull so the field opens empty; the
            // EmptyAsNull formats keep empty text and a null value in step.
            dateReconcilateAsOfDate.Value = DBNull.Value;
            initCmbCashAccountNumber();
        }

        /// <summary>
        /// Also called from the Enter-key handler, so the combo is rebound with a fresh list each
        /// time Enter is pressed in it.
        /// </summary>
        private void initCmbCashAccountNumber()
        {
           
            List<GLGroupChartOfAccountsTable> groupCOAs = glc.populateGroupChartOfAccounts();

            if (groupCOAs.Count > 0)
            {
                // The range runs from the header account of the first group to the total account
                // of the fifth group.
                coas = glc.populateChartOfAccounts(groupCOAs[0].headerAccount, groupCOAs[4].totalAccount);
            }
            
            // With no groups, coas keeps its previous value, which is null on the first call, and
            // binding is skipped.
            if (coas == null)
            {
                return;
            }

            cmbCashAccountNumber.DataSource = coas;
            // Hides every bound column but number and description. Value and display member are
            // both accountNumber, so the combo Text is the account number the validation parses.
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountSource"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountCode"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["name"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["category"].Visible = false;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].AutoSize();
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountDescription"].AutoSize();
            cmbCashAccountNumber.ValueMember = "accountNumber";
            cmbCashAccountNumber.DisplayMember = "accountNumber";
            
            cmbCashAccountNumber.ColumnHeaders = false;
            cmbCashAccountNumber.ExtendRightColumn = true;
            // Widths come from the content. For example, a widest number of 60 px and a widest
            // description of 180 px with a 17 px scrollbar give columns of 60 and 197 and a
            // dropdown of 257.
            int dwCol1 = getDropDownWidthCol1(cmbCashAccountNumber, "accountNumber");
            int dwCol2 = getDropDownWidthCol2(cmbCashAccountNumber, "accountDescription");
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountNumber"].Width = dwCol1;
            cmbCashAccountNumber.Splits[0].DisplayColumns["accountDescription"].Width = dwCol2;
            cmbCashAccountNumber.DropDownWidth = dwCol1 + dwCol2; 
        }

        /// <summary>
        /// Measures every row's text in the given column with the combo font and keeps the largest
        /// width, with a floor of 20 px. An empty list returns 20.
        /// </summary>
        public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string colValueAux = string.Empty;
            int cmbMaxWidth = 20; //  "20" es el ancho inicial que se le da al combo.
            int cmbAuxTextWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string strItem = cmb.GetItemText(i, colName);
                cmbAuxTextWidth = TextRenderer.MeasureText(strItem, cmb.Font).Width;// Me da el ancho del texto del elemento.

                if (cmbAuxTextWidth > cmbMaxWidth)
                {
                    cmbMaxWidth = cmbAuxTextWidth;
                }
            }
            return cmbMaxWidth;
        }

        /// <summary>
        /// Same scan as getDropDownWidthCol1, plus the system vertical scrollbar width so the
        /// scrollbar does not cover the right-hand column.
        /// </summary>
        public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
        {
            string colValueAux= string.Empty;
            int cmbMaxWidth = 20; //  "20" es el ancho inicial que se le da al combo.
            int cmbAuxTextWidth = 0;
            for (int i = 0; i < cmb.ListCount; i++)
            {
                string strItem = cmb.GetItemText(i, colName);
                cmbAuxTextWidth = TextRenderer.MeasureText(strItem, cmb.Font).Width;// Me da el ancho del texto del elemento.

                if (cmbAuxTextWidth > cmbMaxWidth)
                {
                    cmbMaxWidth = cmbAuxTextWidth;
                }
            }
            return cmbMaxWidth + SystemInformation.VerticalScrollBarWidth;
        }

        /// <summary>
        /// Builds a Spanish "not in the list" message around the given value and returns focus to
        /// the combo once the box is acknowledged.
        /// </summary>
        private void displayNotInListMessage(string message, C1.Win.C1List.C1Combo cmb)
        {
            DialogResult result1 = MessageBox.Show(message
                                                    + " no existe en la Lista.\n "
                                                    + "El valor del campo " + message + " debe estar en la Lista.",
                                                    "Catálogo Cuentas Contables",
                                                    MessageBoxButtons.OK);
            if (result1 == DialogResult.OK)
            {
                cmb.Focus();
            }
        }

        /// <summary>
        /// Returns true when the account text is unusable, after showing an error and focusing the
        /// combo. Text may hold one number or a comma-separated list, and every piece must match an
        /// account in coas.
        /// </summary>
        private bool isCmbCashAccountNumberInvalid()
        {
            if (cmbCashAccountNumber.Text.Equals(string.Empty))
            {
                MessageBox.Show("Specify The Cash Account Number was reconcilated.",
                    "Accounting-GL-Bank Reconcilation",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                    );
                cmbCashAccountNumber.Focus();
                return true;
            }
            if (cmbCashAccountNumber.Text != string.Empty)
            {
                if (cmbCashAccountNumber.Text.Contains(','))
                {
                    // Example: "1010,1020" gives the pieces "1010" and "1020". If only 1010
                    // exists, the message names 1020 and the method returns true at that piece.
                    string[] accountNumbers = cmbCashAccountNumber.Text.Split(',');
                    foreach (string account in accountNumbers)
                    {
                        // A piece that is not a number, such as an empty piece from ",,", is
                        // treated as unknown. Each piece is matched against accountNumber as a float.
                        float accountValue;
                        ChartOfAccountsTable coa = float.TryParse(account, out accountValue) ? coas.Find(i => i.accountNumber == accountValue) : null;
                        if (coa == null)
                        {
                            MessageBox.Show("The Cash Account Number " + account + " does not exist.\n"
                                + "Specify an existing Cash Account Number.",
                                "Accounting-GL-Bank Reconcilation",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error
                                );
                            cmbCashAccountNumber.Focus();
                            return true; 
                        }
                    }
                }
                else
                {
                    // A single entry is parsed the same way. Any non-numeric text is treated as
                    // unknown and shows the "does not exist" message.
                    float accountValue;
                    ChartOfAccountsTable coaCurrent = float.TryParse(cmbCashAccountNumber.Text, out accountValue) ? coas.Find(i => i.accountNumber == accountValue) : null;
                    if (coaCurrent == null)
                    {
                        MessageBox.Show("The Cash Account Number " + cmbCashAccountNumber.Text + " does not exist.\n"
                                       + "Specify an existing Cash Account Number.",
                                       "Accounting-GL-Bank Reconcilation",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Error
                                       );
                        cmbCashAccountNumber.Focus();
                        return true;
                    }
                }

            }
            return false;
        }
		
		/// <summary>
		/// Passes the year of the chosen date to AlneRel.checkExpirationDate, and a true result
		/// blocks the task. Value is cast to DateTime, so this must run after the empty-date check.
		/// </summary>
		private bool isDateExpired()
        {
            AlneRel ameu = new AlneRel();
            if (ameu.checkExpirationDate(((DateTime)dateReconcilateAsOfDate.Value).Year))
            {
                MessageBox.Show("El Sistema ha experimentado fallos que no permiten la realización de la tarea.\n(Error 100)", "Bank Reconcilation De DORVOLIO",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateReconcilateAsOfDate.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// Despite its name, true here means "stop". When AlneRel.isDateBefore reports true for the
        /// year, the user is asked to confirm; Yes returns false and lets the flow continue, and No
        /// refocuses the date and returns true.
        /// </summary>
        public bool isDateBefore()
        {
            AlneRel ameu = new AlneRel();
            if (ameu.isDateBefore(((DateTime)dateReconcilateAsOfDate.Value).Year))
            {
                DialogResult response = MessageBox.Show("Se crearán los libros mayores correspondiente a la fecha introducida. ¿Desea continuar?", "TAREA DORVOLIO - GL",
                MessageBoxButtons.YesNo, MessageBoxIcon.Information);
                if(response == DialogResult.Yes)
                {
                    return false;
                }
                else
                {
                    dateReconcilateAsOfDate.Focus();
                    return true;
                }                
            }
            return false;
        }

        /// <summary>
        /// An empty Text means no date was entered, because the formats treat empty text as null.
        /// </summary>
        private bool isDateReconcilateAsOfDateInvalid()
        {
            if (dateReconcilateAsOfDate.Text.Equals(string.Empty))
            {
                MessageBox.Show("Specify date will be close, please.", "Bank Reconcilation",
                MessageBoxButtons.OK, MessageBoxIcon.Error);
                dateReconcilateAsOfDate.Focus();
                return true;
            }
            return false;
        }

        /// <summary>
        /// The order is required: the empty-date check comes first because the next two cast Value
        /// to DateTime. The account check is last, so the Yes/No prompt appears before any account
        /// error.
        /// </summary>
        private bool isFrmBankReconcilationInputInvalid()
        {
            if (isDateReconcilateAsOfDateInvalid())
                return true;
            else
                if (isDateExpired())
                    return true;
                else
                    if (isDateBefore())
                        return true;
                    else
                        if (isCmbCashAccountNumberInvalid())
                            return true;

            return false;
        }

        /// <summary>
        /// Rebuilds the date from year, month and day only, dropping the time of day. For example,
        /// a value holding 15:21:07 comes back at midnight of the same day.
        /// </summary>
        private DateTime getTheDate(C1DateEdit date)
        {
            var theYear = 0;
            var theMonth = 0;
            var theDay = 0;
            theYear = ((DateTime)date.Value).Year;
            theMonth = ((DateTime)date.Value).Month;
            theDay = ((DateTime)date.Value).Day;
            return new DateTime(theYear, theMonth, theDay);
        }

        /// <summary>
        /// Shared Enter handler that highlights the focused input. A C1Combo gets EditorBackColor,
        /// which colors its editing area.
        /// </summary>
        private void colorBackground_Enter(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                (sender as C1DateEdit).BackColor = Color.BlanchedAlmond;
            }
            else
            {
                if (sender is C1TextBox)
                {
                    (sender as C1TextBox).BackColor = Color.BlanchedAlmond;
                }
                else
                {
                    if (sender is C1Combo)
                        (sender as C1Combo).EditorBackColor = Color.BlanchedAlmond;
                }
            }
        }

        /// <summary>
        /// Shared Leave handler that restores white on the same three control kinds.
        /// </summary>
        private void colorBackground_Leave(object sender, EventArgs e)
        {
            if (sender is C1DateEdit)
            {
                (sender as C1DateEdit).BackColor = Color.White;
            }
            else
            {
                if (sender is C1TextBox)
                {
                    (sender as C1TextBox).BackColor = Color.White;
                }
                else
                {
                    if (sender is C1Combo)
                        (sender as C1Combo).EditorBackColor = Color.White;
                }
            }
        }

        /// <summary>
        /// After a calendar pick, moves on to the next control when a date is set; otherwise keeps
        /// focus on the date field.
        /// </summary>
        private void dateReconcilateAsOfDate_DropDownClosed(object sender, DropDownClosedEventArgs e)
        {
            if (dateReconcilateAsOfDate.Text != string.Empty)
                SendKeys.Send("{Tab}");
            else
            {
                dateReconcilateAsOfDate.Focus();
            }
        }

        /// <summary>
        /// The Enter key acts as Tab. Setting Handled stops the key from being processed further by
        /// the control.
        /// </summary>
        private void dateReconcilateAsOfDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                SendKeys.Send("{Tab}");
                e.Handled = true;
            }
        }

        /// <summary>
        /// On Enter, reloads the account list first. Then empty text opens the dropdown, and filled
        /// text moves focus to Ok without clicking it. With no accounts loaded, focus just tabs on.
        /// </summary>
        private void cmbCashAccountNumber_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                e.Handled = true;
                initCmbCashAccountNumber();
                if (coas != null && coas.Count > 0)
                {
                    if (cmbCashAccountNumber.Text == "")
                        cmbCashAccountNumber.OpenCombo();
                    else
                        btnOk.Focus();
                }
                else
                {
                    SendKeys.Send("{Tab}");
                }
            }
        }

        /// <summary>
        /// Committing a pick from the list moves straight to the Ok button.
        /// </summary>
        private void cmbCashAccountNumber_SelectionChangeCommitted(object sender, EventArgs e)
        {          
            btnOk.Focus();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Returns false when the previous business year is taken as not yet closed. It requires
        /// glSetup and glYearEndClose, with its date, to have been loaded by initData.
        /// </summary>
        private bool yearEndClose(Options userOptions)
        {
            int year = (DateTime.Now).Year;

            // The else branches bind to the inner if. So when the end year is not the current
            // year, control falls through to the final return true. When it is year Y, the result
            // is true only if the close date's year is Y or Y-1.
            if (glSetup.businessYearEnd == "December")
            {
                if (userOptions.endDate.Value.Year == year)
                    if (userOptions.endDate.Value.Year == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        if (userOptions.endDate.Value.Year - 1 == glYearEndClose.date.Value.Year)
                        return true;
                    else
                        return false;
            }
            else
            {
                // Non-December year end: takes the last day of the end date's month and subtracts
                // a year. For example, with an end in March of Y and a close recorded on June 30
                // of Y-1, March 31 of Y-1 is earlier, cmp is negative and the result is true. A
                // close on February 28 of Y-1 gives cmp above zero and false.
                DateTime enddateCurrent = new DateTime(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month, DateTime.DaysInMonth(userOptions.endDate.Value.Year, userOptions.endDate.Value.Month));
                int cmp = DateTime.Compare(enddateCurrent.AddYears(-1), glYearEndClose.date.Value);
                if (cmp >= 0)
                    return false;//no se ha cerrado el ao anterior									
            }

            return true;
        }

        /// <summary>
        /// Runs every check before building Options, and any failure leaves the form open for
        /// correction.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            if (isFrmBankReconcilationInputInvalid())
                return;

            var userOptions = new Options();
            userOptions.endDate = getTheDate(dateReconcilateAsOfDate);
            // Spaces are removed so that "1010, 1020" is passed on as "1010,1020", the same list
            // the validation split on commas.
            userOptions.accountNumbers = cmbCashAccountNumber.Text.Replace(" ","");

            if (!yearEndClose(userOptions))
            {
                // The message names the year before the end date as the one that must be closed
                // first.
                MessageBox.Show("No se puede generar el Beneficio o Pérdida si no se ha realizado el cierre del Año \""
                                + (userOptions.endDate.Value.Year - 1).ToString() + "\".\nPara cerrar un año vaya a la ventana "
                                + "\"Cierre Anual\"", "TAREA DORVOLIO - GL",
                                MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }


            // The reconciliation window receives the options and runs modally, and this form
            // closes only after it returns.
            var frmBankReconcilationInfo = new frmBankReconcilation(userOptions);
            frmBankReconcilationInfo.VisualStyle = VeltaTec.visualStyle;
            frmBankReconcilationInfo.ShowDialog();
            Close();
            
        }

        /// <summary>
        /// Standard designer disposal of the component container before the base form cleans up.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Designer layout and event wiring; the date's default value set here is cleared by
        /// initFormControllers after this runs.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmBankReconcilationInfo));
            lblReconcilationInfo = new System.Windows.Forms.Label();
            lblToSpecify = new System.Windows.Forms.Label();
            dateReconcilateAsOfDate = new C1.Win.C1Input.C1DateEdit();
            cmbCashAccountNumber = new C1.Win.C1List.C1Combo();
            lblReconcilateAsOfDate = new System.Windows.Forms.Label();
            lblCashAccountNumber = new System.Windows.Forms.Label();
            btnClose = new C1.Win.C1Input.C1Button();
            btnOk = new C1.Win.C1Input.C1Button();
            inputPanelSetCOADate = new C1.Win.C1InputPanel.C1InputPanel();
            ((System.ComponentModel.ISupportInitialize)dateReconcilateAsOfDate).BeginInit();
            ((System.ComponentModel.ISupportInitialize)cmbCashAccountNumber).BeginInit();
            ((System.ComponentModel.ISupportInitialize)inputPanelSetCOADate).BeginInit();
            SuspendLayout();
            // 
            // lblReconcilationInfo
            // 
            lblReconcilationInfo.BackColor = System.Drawing.Color.Transparent;
            lblReconcilationInfo.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblReconcilationInfo.Location = new System.Drawing.Point(41, 18);
            lblReconcilationInfo.Name = "lblReconcilationInfo";
            lblReconcilationInfo.Size = new System.Drawing.Size(120, 22);
            lblReconcilationInfo.TabIndex = 129;
            lblReconcilationInfo.Text = "Reconcilation Info";
            // 
            // lblToSpecify
            // 
            lblToSpecify.BackColor = System.Drawing.Color.Transparent;
            lblToSpecify.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblToSpecify.ForeColor = Color.DodgerBlue;
            lblToSpecify.Location = new System.Drawing.Point(23, 129);
            lblToSpecify.Name = "lblToSpecify";
            lblToSpecify.Size = new System.Drawing.Size(549, 20);
            lblToSpecify.TabIndex = 128;
            lblToSpecify.Text = "Specify a range of Cash Account Number o all to display all Cash Account Numbers.";
            // 
            // dateReconcilateAsOfDate
            // 
            dateReconcilateAsOfDate.AutoSize = false;
            dateReconcilateAsOfDate.BackColor = System.Drawing.SystemColors.Window;
            dateReconcilateAsOfDate.BorderStyle = BorderStyle.FixedSingle;
            dateReconcilateAsOfDate.Calendar.DayNameLength = 1;
            dateReconcilateAsOfDate.DisplayFormat.EmptyAsNull = true;
            dateReconcilateAsOfDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.RegionalDate;
            dateReconcilateAsOfDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            dateReconcilateAsOfDate.EditFormat.EmptyAsNull = true;
            dateReconcilateAsOfDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.RegionalDate;
            dateReconcilateAsOfDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            dateReconcilateAsOfDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            dateReconcilateAsOfDate.FormatType = C1.Win.C1Input.FormatTypeEnum.RegionalDate;
            dateReconcilateAsOfDate.Location = new System.Drawing.Point(265, 61);
            dateReconcilateAsOfDate.Name = "dateReconcilateAsOfDate";
            dateReconcilateAsOfDate.Size = new System.Drawing.Size(140, 20);
            dateReconcilateAsOfDate.TabIndex = 121;
            dateReconcilateAsOfDate.Tag = null;
            dateReconcilateAsOfDate.Value = new DateTime(2013, 12, 31, 15, 21, 7, 0);
            dateReconcilateAsOfDate.VisibleButtons = DropDownControlButtonFlags.DropDown;
            dateReconcilateAsOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            dateReconcilateAsOfDate.DropDownClosed += dateReconcilateAsOfDate_DropDownClosed;
            dateReconcilateAsOfDate.Enter += colorBackground_Enter;
            dateReconcilateAsOfDate.KeyPress += dateReconcilateAsOfDate_KeyPress;
            dateReconcilateAsOfDate.Leave += colorBackground_Leave;
            // 
            // cmbCashAccountNumber
            // 
            cmbCashAccountNumber.AddItemSeparator = ';';
            cmbCashAccountNumber.AutoCompletion = true;
            cmbCashAccountNumber.AutoSize = false;
            cmbCashAccountNumber.BorderStyle = BorderStyle.FixedSingle;
            cmbCashAccountNumber.Caption = "";
            cmbCashAccountNumber.CharacterCasing = CharacterCasing.Normal;
            cmbCashAccountNumber.ColumnHeaders = false;
            cmbCashAccountNumber.ContentHeight = 16;
            cmbCashAccountNumber.DeadAreaBackColor = Color.Empty;
            cmbCashAccountNumber.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.ClosestToID;
            cmbCashAccountNumber.DropMode = C1.Win.C1List.DropModeEnum.Automatic;
            cmbCashAccountNumber.EditorBackColor = Color.White;
            cmbCashAccountNumber.EditorFont = new System.Drawing.Font("Segoe UI", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            cmbCashAccountNumber.EditorForeColor = System.Drawing.SystemColors.WindowText;
            cmbCashAccountNumber.Images.Add((Image)resources.GetObject("resource"));
            cmbCashAccountNumber.Location = new System.Drawing.Point(265, 91);
            cmbCashAccountNumber.MatchEntryTimeout = 2000L;
            cmbCashAccountNumber.MaxDropDownItems = 10;
            cmbCashAccountNumber.MaxLength = 32767;
            cmbCashAccountNumber.MouseCursor = System.Windows.Forms.Cursors.Default;
            cmbCashAccountNumber.Name = "cmbCashAccountNumber";
            cmbCashAccountNumber.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            cmbCashAccountNumber.RowSubDividerColor = Color.DarkGray;
            cmbCashAccountNumber.Size = new System.Drawing.Size(234, 20);
            cmbCashAccountNumber.TabIndex = 122;
            cmbCashAccountNumber.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Blue;
            cmbCashAccountNumber.SelectionChangeCommitted += cmbCashAccountNumber_SelectionChangeCommitted;
            cmbCashAccountNumber.Enter += colorBackground_Enter;
            cmbCashAccountNumber.KeyPress += cmbCashAccountNumber_KeyPress;
            cmbCashAccountNumber.Leave += colorBackground_Leave;
            cmbCashAccountNumber.PropBag = resources.GetString("cmbCashAccountNumber.PropBag");
            // 
            // lblReconcilateAsOfDate
            // 
            this.lblReconcilateAsOfDate.BackColor = System.Drawing.Color.Transparent;
            this.lblReconcilateAsOfDate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReconcilateAsOfDate.Location = new System.Drawing.Point(41, 61);
            this.lblReconcilateAsOfDate.Name = "lblReconcilateAsOfDate";
            this.lblReconcilateAsOfDate.Size = new System.Drawing.Size(290, 20);
            this.lblReconcilateAsOfDate.TabIndex = 127;
            this.lblReconcilateAsOfDate.Text = "Reconcilate as of date:";
            // 
            // lblCashAccountNumber
            // 
            this.lblCashAccountNumber.BackColor = System.Drawing.Color.Transparent;
            this.lblCashAccountNumber.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashAccountNumber.Location = new System.Drawing.Point(41, 91);
            this.lblCashAccountNumber.Name = "lblCashAccountNumber";
            this.lblCashAccountNumber.Size = new System.Drawing.Size(211, 20);
            this.lblCashAccountNumber.TabIndex = 126;
            this.lblCashAccountNumber.Text = "Cash Account Number: ";
            // 
            // btnClose
            // 
            btnClose.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            btnClose.Location = new System.Drawing.Point(474, 191);
            btnClose.Name = "btnClose";
            btnClose.Size = new System.Drawing.Size(110, 35);
            btnClose.TabIndex = 124;
            btnClose.Text = "Close";
            btnClose.UseVisualStyleBackColor = true;
            btnClose.Click += btnClose_Click;
            // 
            // btnOk
            // 
            btnOk.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            btnOk.Location = new System.Drawing.Point(344, 191);
            btnOk.Name = "btnOk";
            btnOk.Size = new System.Drawing.Size(110, 35);
            btnOk.TabIndex = 123;
            btnOk.Text = "&Ok";
            btnOk.UseVisualStyleBackColor = true;
            btnOk.Click += btnOk_Click;
            // 
            // inputPanelSetCOADate
            // 
            inputPanelSetCOADate.BackColor = System.Drawing.Color.Transparent;
            inputPanelSetCOADate.BorderColor = System.Drawing.Color.Gainsboro;
            inputPanelSetCOADate.BorderThickness = 1;
            inputPanelSetCOADate.Font = new System.Drawing.Font("Microsoft San Serif", 9F);
            inputPanelSetCOADate.Location = new System.Drawing.Point(19, 29);
            inputPanelSetCOADate.Name = "inputPanelSetCOADate";
            inputPanelSetCOADate.Size = new System.Drawing.Size(565, 150);
            inputPanelSetCOADate.TabIndex = 125;
            inputPanelSetCOADate.TabStop = false;
            // 
            // frmBankReconcilationInfo
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(605, 243);
            Controls.Add(lblReconcilationInfo);
            Controls.Add(lblToSpecify);
            Controls.Add(dateReconcilateAsOfDate);
            Controls.Add(cmbCashAccountNumber);
            Controls.Add(lblReconcilateAsOfDate);
            Controls.Add(lblCashAccountNumber);
            Controls.Add(btnClose);
            Controls.Add(btnOk);
            Controls.Add(inputPanelSetCOADate);
            FormBorderStyle = FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "frmBankReconcilationInfo";
            ShowIcon = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "BANK RECONCILATION INFO";
            ((System.ComponentModel.ISupportInitialize)dateReconcilateAsOfDate).EndInit();
            ((System.ComponentModel.ISupportInitialize)cmbCashAccountNumber).EndInit();
            ((System.ComponentModel.ISupportInitialize)inputPanelSetCOADate).EndInit();
            ResumeLayout(false);
        }

        #endregion

        private Label lblReconcilationInfo;
        private Label lblToSpecify;
        private C1DateEdit dateReconcilateAsOfDate;
        private C1Combo cmbCashAccountNumber;
        private Label lblReconcilateAsOfDate;
        private Label lblCashAccountNumber;
        private C1Button btnClose;
        private C1Button btnOk;
        private C1.Win.C1InputPanel.C1InputPanel inputPanelSetCOADate;
    }
}
