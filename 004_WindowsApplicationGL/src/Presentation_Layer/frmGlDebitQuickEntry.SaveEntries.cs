/*
 * Saves the debit quick-entry grid as general-ledger postings once the form passes validation.
 * btnSave_Click runs verifyFrmGLEntries and, for a date before the last closed business year, asks
 * for confirmation. It then calls CreateAndSaveLedgerEntries, which reads grid rows through
 * GetInfoFromGrd and groups them by item number. Each group becomes one saved ledger plus debit
 * details and a single balancing credit to the selected cash account. The methods share the form's
 * grid, cash-account combo, date box, cash account list and the glc object that performs the
 * saves. After saving, the grid is cleared down to one empty row.
 */
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;

using C1.Win.C1Ribbon;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer {
    public partial class frmGlDebitQuickEntry : C1RibbonForm {

        #region private methods

        /// <summary>
        /// Returns true, after showing an error and focusing the combo, when the cash account text
        /// is empty or matches no account in coasCash. Otherwise it returns false.
        /// </summary>
        private bool isCmbCashAccountNumberInvalid( ) {
            Boolean invalid = false;
            ChartOfAccountsTable coa = null;
            if ( cmbCashAccountNumber.Text == string.Empty ) {
                MessageBox.Show( "Cash Account Number cannot be empty. \n" +
                    "Please select a number from the dropdown list.",
                    "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error );
                cmbCashAccountNumber.Focus( );
                return true;
            } else if ( cmbCashAccountNumber.Text != "") {
                // The match compares the account number's string form with the combo text exactly,
                // so the text must equal an entry of the list rather than just resemble one.
                coa = coasCash.Find( delegate( ChartOfAccountsTable tablecoa ) {
                    return tablecoa.accountNumber.ToString( ).Equals( cmbCashAccountNumber.Text );
                } );
                if ( coa == null ) {
                    MessageBox.Show( "Cash Account Number cannot be null. \n" +
                        "Please select a number from the dropdown list.",
                        "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error );
                    invalid = true;
                    cmbCashAccountNumber.Focus( );
                }
            }
            return invalid;
        }

        /// <summary>
        /// Stops at the first bad row and returns true with that cell selected, so the user sees
        /// one message at a time. A null in column 0 also passes the != "" test, so such rows are
        /// checked as well.
        /// </summary>
        private bool isGridCellsInputInvalid( C1FlexGrid grd ) {
            // Rows run from 1 to Rows.Count - 2: row 0 and the last row are never read. With
            // Rows.Count of 5, rows 1, 2 and 3 are checked.
            for ( Int32 i = 1; i < grd.Rows.Count - 1; i++ ) {
                // Rows with a value in column 0, the rows GetInfoFromGrd saves, are checked.
                if ( ( string ) grd.GetData( i, 0 ) != "" ) {
                    // The account (column 3) is checked before the department (column 2), so a row
                    // missing both reports only the account.
                    if ( grd.GetData( i, 3 ) == null ) {
                        MessageBox.Show( "Account Number cannot be empty. \n" +
                            "Please select a number from the dropdown list.",
                            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error );
                        grd.Focus( );
                        grd.Select( i, grd.Cols[ 3 ].Index );
                        return true;
                    } else if ( grd[ i, 2 ] == null ) {
                        MessageBox.Show( "Department Number cannot be empty. \n" +
                            "Please select a number from the dropdown list.",
                            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error );
                        grd.Focus( );
                        grd.Select( i, grd.Cols[ 2 ].Index );
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Flags the first row with a value in column 0 whose amount cell is null or an empty
        /// string. The row bounds match isGridCellsInputInvalid and GetInfoFromGrd.
        /// </summary>
        private bool IsAmountColEmpty( C1FlexGrid grd ) {
            for ( Int32 i = 1; i < grd.Rows.Count - 1; i++ ) {
                if ( ( string ) grd.GetData( i, 0 ) != "" ) {
                    if ( grd[ i, 4 ] == null || grd[ i, 4 ].ToString( ) == "" ) {
                        MessageBox.Show( "Amount cannot be empty.",
                            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error );
                        grd.Focus( );
                        grd.Select( i, grd.Cols[ 4 ].Index );
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Returns true when the form is invalid. The checks run in a fixed order and stop at the
        /// first failure: cash account, the date checks, then the grid's account and department,
        /// then amounts. This order guarantees that GetInfoFromGrd later finds an account and an
        /// amount in every row it reads.
        /// </summary>
        private bool verifyFrmGLEntries( ) {
            if ( isCmbCashAccountNumberInvalid( ) ) {
                return true;
            } else if ( isDateEditBoxEmpty( ) ) {
                return true;
            } else if ( isDateExpired( ) ) {
                return true;
            } else if ( isDateBefore( ) ) {
                return true;
            } else if ( isGridCellsInputInvalid( grdDebit ) ) {
                return true;
            } else if ( IsAmountColEmpty( grdDebit ) ) {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Turns each grid row with an item number into a GLQuickEntriesTable, in grid order.
        /// Missing check numbers and descriptions become empty strings rather than null.
        /// </summary>
        private List<GLQuickEntriesTable> GetInfoFromGrd( ) {
            List<GLQuickEntriesTable> tableEntries = new List<GLQuickEntriesTable>( );
            GLQuickEntriesTable entry = null;
            String amount = string.Empty;
            for ( Int32 i = 1; i < grdDebit.Rows.Count - 1; i++ ) {
                if ( ( string ) grdDebit.GetData( i, 0 ) != "" ) {
                    entry = new GLQuickEntriesTable( );
                    entry.itemNumber = ( string ) grdDebit.GetData( i, 0 );
                    entry.checkNumber = ( string ) grdDebit.GetData( i, 6 );
                    if ( entry.checkNumber == null )
                        entry.checkNumber = string.Empty;
                    // A vendor id in column 7 takes precedence. The free-text description in
                    // column 8 is read only when no vendor is chosen, so an entry carries one or
                    // the other.
                    if ( grdDebit[ i, 7 ] != null )
                        entry.idVendor = ( Int64 ) grdDebit.GetData( i, 7 );
                    else {
                        entry.description = ( String ) grdDebit.GetData( i, 8 );
                        if ( entry.description == null )
                            entry.description = string.Empty;
                    }
                    // The unboxing cast relies on verifyFrmGLEntries having rejected rows with an
                    // empty account cell.
                    entry.idCoa = ( Int64 ) grdDebit.GetData( i, 3 );
                    amount = grdDebit[ i, 4 ].ToString( );
                    // A value shown in accounting style with parentheses is read as negative.
                    // "(12.50)" becomes "-12.50" before Decimal.Parse, which reads the currency
                    // text the amount column holds ("$12.50").
                    if ( amount.Contains( "(" ) )
                        amount = "-" + amount.Split( new Char[] { '(', ')' } )[ 1 ];
                    entry.amount = Decimal.Parse( amount, System.Globalization.NumberStyles.Currency );
                    // The department is optional here. A blank cell leaves idDept unset, and
                    // CreateAndSaveLedgerDetailsEntries then skips it.
                    if ( grdDebit[ i, 2 ] != null )
                        entry.idDept = ( Int64 ) grdDebit.GetData( i, 2 );
                    tableEntries.Add( entry );
                }
            }
            return tableEntries;
        }

        /// <summary>
        /// Builds one debit detail per entry and one credit detail on the cash account for their
        /// total, all tied to idLedger, and saves them together in one saveLedgerDetails call.
        /// </summary>
        private void CreateAndSaveLedgerDetailsEntries( List<GLQuickEntriesTable> quickEntries, Int64 idLedger ) {

            List<LedgerDetailsTable> lstdetails = new List<LedgerDetailsTable>( );
            List<LedgerDetailsTable> details = new List<LedgerDetailsTable>( );
            LedgerDetailsTable det = null;

            foreach ( GLQuickEntriesTable entry in quickEntries ) {
                det = new LedgerDetailsTable( );

                if ( entry.idCoa != 0 )
                    det.idAccount = entry.idCoa;
                if ( entry.idDept != 0 )
                    det.idDepartment = entry.idDept;
                det.idLedger = idLedger;
                det.credit = false;
                det.amount = entry.amount;
                details.Add( det );
            }

            LedgerDetailsTable detCredit = null;
            detCredit = new LedgerDetailsTable( );
            // The credit account is looked up again from the combo text with the same match rule
            // as isCmbCashAccountNumberInvalid.
            ChartOfAccountsTable coa = coasCash.Find( delegate( ChartOfAccountsTable table ) {
                return table.accountNumber.ToString( ).Equals( cmbCashAccountNumber.Text );
            } );
            if ( coa != null )
                detCredit.idAccount = coa.id;
            detCredit.credit = true;
            detCredit.idLedger = idLedger;
            // quickEntries is the FindAll result for an existing item, so it holds at least one
            // entry. The credit takes the first entry's department.
            if ( quickEntries[ 0 ].idDept != 0 )
                detCredit.idDepartment = quickEntries[ 0 ].idDept;
            // The credit equals the sum of the debits, so the ledger balances. Debits of 10.00 and
            // 5.50 give a credit of 15.50. A negative amount from "(…)" lowers the sum.
            detCredit.amount = quickEntries.Sum( x => x.amount );

            lstdetails.AddRange( details );
            lstdetails.Add( detCredit );

            if ( lstdetails.Count > 0 ) {
                glc.saveLedgerDetails( lstdetails );
                lstdetails.Clear( );
            }
        }

        /// <summary>
        /// Reads the grid once and writes one ledger per distinct item number, each followed by its
        /// details.
        /// </summary>
        private void CreateAndSaveLedgerEntries( ) {

            List<GLQuickEntriesTable> gridEntries = GetInfoFromGrd( );
            // GroupBy keeps groups in order of first appearance, and First picks one
            // representative per item. Rows with items A, A, B give two passes: A with two rows,
            // then B with one.
            List<GLQuickEntriesTable> result = gridEntries.GroupBy( x => x.itemNumber ).Select( x => x.First( ) ).ToList( );

            List<LedgerTable> ledgers = new List<LedgerTable>( );
            LedgerTable ledger = null;
            foreach ( GLQuickEntriesTable entry in result ) {
                List<GLQuickEntriesTable> gridEntriesList = gridEntries.FindAll( delegate( GLQuickEntriesTable table ) {
                    return table.itemNumber.Equals( entry.itemNumber );
                } );
                ledger = new LedgerTable( );
                // createDate records when the save ran, while entryDate comes from the date the
                // user entered.
                ledger.createDate = DateTime.Now;
                ledger.entryDate = Convert.ToDateTime( dateEditDate.Text );
                // The check number and the vendor or description come from the group's first row
                // only. Later rows of the same item contribute only their account, department and
                // amount.
                ledger.checkNumber = gridEntriesList[ 0 ].checkNumber;
                if ( gridEntriesList[ 0 ].idVendor != 0 )
                    ledger.idVendor = gridEntriesList[ 0 ].idVendor;
                else {
                    if ( gridEntriesList[ 0 ].description != null )
                        ledger.vendorItemDesc = gridEntriesList[ 0 ].description;
                }
                ledger.totalAmount = gridEntriesList.Sum( x => x.amount );

                // The ledger is saved before its details are built, because the details take
                // ledger.id as it stands after this call.
                glc.saveLedger( ledger );

                CreateAndSaveLedgerDetailsEntries( gridEntriesList, ledger.id );
            }

        }

        /// <summary>
        /// Posts each grid row as its own ledger with one debit and one credit detail, instead of
        /// grouping by item number.
        /// </summary>
        private void createLedgerEntries( ) {

            LedgerTable ledger = null;
            Int64 idLedger = 0;
            List<LedgerDetailsTable> details = new List<LedgerDetailsTable>( );
            LedgerDetailsTable det = null;
            LedgerDetailsTable det1 = null;
            for ( Int32 i = 1; i < grdDebit.Rows.Count - 1; i++ ) {
                ledger = new LedgerTable( ); // create a new ledger for each row in the grid
                ledger.entryDate = Convert.ToDateTime( dateEditDate.Text );
                ledger.checkNumber = ( string ) grdDebit.GetData( i, 6 );
                if ( grdDebit[ i, 7 ] != null ) {
                    ledger.idVendor = ( Int64 ) grdDebit.GetData( i, 7 );
                } else {
                    if ( grdDebit[ i, 8 ] != null ) {
                        ledger.vendorItemDesc = ( string ) grdDebit.GetData( i, 8 );
                    }
                }

                det = new LedgerDetailsTable( );
                det1 = new LedgerDetailsTable( );
                if ( grdDebit[ i, 3 ] != null ) {
                    det.idAccount = ( Int64 ) grdDebit.GetData( i, 3 );
                }
                if ( grdDebit[ i, 2 ] != null ) {
                    det.idDepartment = ( Int64 ) grdDebit.GetData( i, 2 );
                    det1.idDepartment = det.idDepartment;
                }

                string amount = string.Empty;
                if ( grdDebit[ i, 4 ] != null ) {
                    if ( grdDebit[ i, 4 ].ToString( ) != "" ) {
                        amount = grdDebit[ i, 4 ].ToString( );
                        // The same parentheses-to-minus rewrite as GetInfoFromGrd. The amount is
                        // then parsed with Decimal.Parse's default style, not the Currency style.
                        if ( amount.Contains( "(" ) )
                            amount = "-" + amount.Split( new Char[] { '(', ')' } )[ 1 ];
                        det.amount = Decimal.Parse( amount );
                        det1.amount = det.amount;
                        ledger.totalAmount = det.amount;
                    }
                }

                det.credit = false;
                // The ledger is saved and the debit kept only when the row has an account.
                // idLedger carries the saved ledger's id to the credit detail below.
                if ( det.idAccount != 0 ) {
                    glc.saveLedger( ledger );
                    idLedger = ledger.id;
                    det.idLedger = idLedger;
                    details.Add( det );
                }

                // The credit detail mirrors the debit's amount and department on the cash account
                // chosen in the combo.
                ChartOfAccountsTable coa = coasCash.Find( delegate( ChartOfAccountsTable table ) {
                    return table.accountNumber.Equals( cmbCashAccountNumber.Text );
                } );
                if ( coa != null )
                    det1.idAccount = coa.id;
                det1.credit = true;
                if ( det1.idAccount != 0 ) {
                    det1.idLedger = idLedger;
                    details.Add( det1 );
                }
                // Details are saved and cleared on every row, so each pass writes only that row's
                // pair.
                if ( details.Count > 0 ) {
                    glc.saveLedgerDetails( details );
                    details.Clear( );
                }
            }
        }

        /// <summary>
        /// Reads every row of grd, from 1 to Rows.Count - 2, into ledger details for idLedger. Rows
        /// without an account are dropped. Ids are parsed from the cells' text rather than unboxed.
        /// </summary>
        private List<LedgerDetailsTable> getDataFromGrid( C1FlexGrid grd, Int64 idLedger ) {
            List<LedgerDetailsTable> details = new List<LedgerDetailsTable>( );
            LedgerDetailsTable det = null;

            String amount = string.Empty;

            for ( Int32 i = 1; i < grd.Rows.Count - 1; i++ ) {
                det = new LedgerDetailsTable( );
                if ( grd[ i, 3 ] != null ) {
                    if ( grd[ i, 3 ].ToString( ) != "" ) {
                        det.idAccount = long.Parse( grd[ i, 3 ].ToString( ) );
                    }
                }

                if ( grd[ i, 4 ] != null ) {
                    if ( grd[ i, 4 ].ToString( ) != "" ) {
                        amount = grd[ i, 4 ].ToString( );
                        if ( amount.Contains( "(" ) )
                            amount = "-" + amount.Split( new Char[] { '(', ')' } )[ 1 ];
                        det.amount = Decimal.Parse( amount );
                    }
                }
                if ( grd[ i, 2 ] != null ) {
                    if ( grd[ i, 2 ].ToString( ) != "" ) {
                        det.idDepartment = long.Parse( grd[ i, 2 ].ToString( ) );
                    }
                }
                if ( grd[ i, 0 ] != null ) {
                    // In this grid, column 0 is read as the detail's own id.
                    det.id = ( Int64 ) grd[ i, 0 ];
                }
                det.idLedger = idLedger;

                // The debit or credit side is chosen from the grid's Name. Any other name leaves
                // credit at its default.
                if ( grd.Name == "grdDebit" )
                    det.credit = false;
                else if ( grd.Name == "grdCredit" )
                    det.credit = true;

                if ( det.idAccount != 0 )
                    details.Add( det );
            }

            return details;
        }
        #endregion

        #region private methods in slution

        /// <summary>
        /// Removes every row except row 0. The cell-colour handlers are detached during removal so
        /// they do not fire while rows disappear. Removing before adding keeps each handler
        /// subscribed once, even if it was already attached.
        /// </summary>
        private void deleteAllRowsFromGrid( C1FlexGrid grd ) {
            grd.EnterCell -= gridCellColorBackground_EnterCell;
            grd.LeaveCell -= gridCellColorBackground_LeaveCell;
            if ( grd.Rows.Count > 1 )
                grd.Rows.RemoveRange( 1, grd.Rows.Count - 1 );
            grd.EnterCell += gridCellColorBackground_EnterCell;
            grd.LeaveCell += gridCellColorBackground_LeaveCell;
        }

        private void addRows( C1FlexGrid grd, Int32 count ) {
            grd.Rows.Add( count );
        }
        #endregion

        #region event handlers

        /// <summary>
        /// Save works in a fixed order: validate, confirm a closed-year date, save the ledgers,
        /// then reset the grid. Returning early at validation or at a "No" answer leaves the grid
        /// untouched.
        /// </summary>
        private void btnSave_Click( object sender, EventArgs e ) {

            if ( verifyFrmGLEntries( ) )
                return;

            if ( dateEditDate.Text != string.Empty ) {
                DateTime dateQuickEntries = Convert.ToDateTime( dateEditDate.Value );
                // For a calendar business year, only the year is compared. An entry dated in any
                // year before the close date's year asks for confirmation.
                if ( glSetup.businessYearEnd.Equals( "Calendar Year End" ) ) {
                    if ( dateQuickEntries.Year < glYearEndClose.date.Value.Year ) {
                        DialogResult dialogResult = MessageBox.Show( "The business year has already been closed year: " + dateQuickEntries.Year.ToString( ) + ". \n Are you sure you want to continue and this will open a new business year?",
                        "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning );
                        if ( dialogResult == DialogResult.No ) {
                            return;
                        }
                    }
                } else {
                    // For a fiscal year, the next start is the first day of the month after the
                    // close month. A close in month 6 of year Y gives day 1 of month 7 in year Y -
                    // 1. A close in month 12 wraps to month 1 of year Y.
                    Int32 monthNextStartDate = glYearEndClose.date.Value.Month + 1;
                    if ( monthNextStartDate == 13 )
                        monthNextStartDate = 1;
                    DateTime? nextStartDate = new DateTime( glYearEndClose.date.Value.Year - ( monthNextStartDate == 1 ? 0 : 1 ), monthNextStartDate, 1 );

                    DateTime? lastStartDate = new DateTime( nextStartDate.Value.Year - 1, nextStartDate.Value.Month, 1 );
                    // The last period ends on the close month and day one year earlier. The day is
                    // clamped with DaysInMonth, so a close on 29 February becomes 28 February in a
                    // non-leap year instead of throwing.
                    DateTime? lastEndDate = new DateTime( glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month, Math.Min( glYearEndClose.date.Value.Day, DateTime.DaysInMonth( glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month ) ) );

                    if ( dateQuickEntries < nextStartDate.Value ) {
                        DialogResult dialogResult = MessageBox.Show( "The business year has already been closed. \n the last business year is from  " + lastStartDate.Value.ToShortDateString( ) + " to " + lastEndDate.Value.ToShortDateString( ) + ". \n Are you sure you want to continue and this will create a new business year?",
                        "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning );
                        if ( dialogResult == DialogResult.No ) {
                            return;
                        }
                    }
                }
            }

            // Reached only when validation passed and any closed-year prompt was answered Yes.
            CreateAndSaveLedgerEntries( );
            // The saved rows are cleared and one empty row is added, so the grid is ready for new
            // entries. The shown total is reset to match.
            deleteAllRowsFromGrid( grdDebit );
            addRows( grdDebit, 1 );
            txtDebitTotalAmount.Text = "0.00";
            grdDebit.Focus( );
            // Focus returns to the item column of the new first row.
            grdDebit.Select( 1, grdDebit.Cols[ "checkNo" ].Index );
        }
        #endregion
    }
}
