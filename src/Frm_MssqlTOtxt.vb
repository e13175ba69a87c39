' Builds month-filtered views and pipe-delimited claim export files from SQL Server tables whose
' names start with SSO_RPST_. Button2 fills seven grids, one query per grid, each filtered to the
' year and month chosen in DateTimePicker1 with the year shifted down by 543. The bill-item and
' dispensing grids also colour and label rows whose links or totals disagree. Button1 looks up the
' month's session row, makes a timestamped output folder and stores its path in strFolder, then
' runs three exports in turn. Each export copies chosen lines of a shared XML-like template, fills
' header values, and writes one pipe-joined line per database row between the template's section
' tags. It then appends an MD5 checksum line computed by GetMD5 over the finished file named in
' tmpfileinfo.
Imports System
Imports System.IO
Imports System.IO.Compression
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports System.DateTime
Imports System.Security.Cryptography


''' <summary>
''' Handlers share form-level state. Button1_Click must set strFolder before the three exports read
''' it, and each export must set tmpfileinfo to its own file before calling GetMD5.
''' </summary>
Public Class Frm_MssqlTOtxt
    Dim dr As SqlDataReader
    Dim sb As New StringBuilder
    ''' <summary>
    ''' Starts False and is tested by every Show method after its query. When it is True, the
    ''' fetched table is cleared, so the grid is left with no rows.
    ''' </summary>
    Dim isfind As Boolean = False
    ''' <summary>
    ''' Path of the export file being built. GetMD5 opens this path and does not read its own
    ''' argument, so each export assigns it right after building its file name.
    ''' </summary>
    Dim tmpfileinfo As String
    ''' <summary>
    ''' Accumulates text read in the export methods and is passed to GetMD5 as its argument. Nothing
    ''' in this class resets it between exports.
    ''' </summary>
    Dim tmpline As String
    ''' <summary>
    ''' Late-bound FileSystemObject created in Button1_Click. It is used only to test for the output
    ''' folder and to create it.
    ''' </summary>
    Dim objFSO As Object
    ''' <summary>
    ''' Output folder path built in Button1_Click. All three export methods put their files under
    ''' it, so they must run after it is set.
    ''' </summary>
    Dim strFolder As Object

    ''' <summary>
    ''' Refreshes all seven grids for the chosen month. Each call runs its own query and writes only
    ''' its own grid, so the call order only decides which grid fills first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' The session row for the month is bound as data rather than copied cell by cell like the
        ' other grids.
        ShowDataTranID()

        ShowDataBilltran()
        ShowDataBillItems()
        ShowDataDispensing()
        ShowDataDispensItems()
        ShowDataOPServices()
        ShowDataOPDx()


    End Sub

    ''' <summary>
    ''' Binds the SSO_RPST_SessionID rows whose BillTranData equals the month key to DataGridView1.
    ''' It uses DataSource, so the grid's columns come from the query's column list rather than from
    ''' predefined grid columns.
    ''' </summary>
    Private Sub ShowDataTranID()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        ' The month key is built as YYYY-MM. The picker date becomes an eight-digit yyyyMMdd
        ' number, and subtracting 5430000 lowers only its first four digits by 543, because the
        ' month-day part is always below 10000. Mid then takes those four digits. The month comes
        ' from characters 5 and 6 of the unshifted string, so it is unchanged. The same expression
        ' recurs in every query and file name in this form.
        SQL = "SELECT  HospCode, HospName, GenDT, SessionID, RecordCountTran, RecordCountDis, RecordCountOP, BillTranData" & _
              " FROM SSO_RPST_SessionID " &
              " WHERE BillTranData = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "'  "


        ' SQLDataReader_AT43 is given the name ComCenter, the SQL text and a fresh SqlCommand. The
        ' table it returns is the grid's only data source.
        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        ' Clear removes the rows but keeps the columns, so the bound grid still shows its headers
        ' with no data.
        If isfind Then
            dt.Clear()
        End If

        With DataGridView1
            ' Read-only because the grid is bound directly to the query result.
            .ReadOnly = True
            .DataSource = dt

        End With

    End Sub


    ''' <summary>
    ''' Lists the month's SSO_RPST_BILLTRAN rows in DataGridView2, matched by DTtran starting with
    ''' the month key. The grid must already define at least 20 columns, because indexes 0 to 19 are
    ''' written.
    ''' </summary>
    Private Sub ShowDataBilltran()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        'OPEN Table Sqlserver

        SQL = " SELECT   Station, Authcode, DTtran, Hcode, Invno, Billno, HN, MemberNo, Amount, Paid, VerCode"
        SQL &= "               , Tflag, Pid, Name, HMain, PayPlan, ClaimAmt, OtherPayplan, OtherPay  "
        SQL &= " FROM     SSO_RPST_BILLTRAN "
        ' LIKE with a trailing % keeps any DTtran text that starts with YYYY-MM, so whatever
        ' follows the month is ignored.
        SQL &= " WHERE  DTtran  LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%' "


        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        If isfind Then
            dt.Clear()
        End If

        ' Cells are addressed by the loop index. The grid is emptied first, so row i is the row
        ' just added.
        DataGridView2.Rows.Clear()
        ' With zero rows the loop runs from 0 to -1, so its body never runs and the cleared grid
        ' stays empty.
        For i As Integer = 0 To dt.Rows.Count - 1
            DataGridView2.Rows.Add()
            ' Grid columns follow the SELECT order. ToString turns a DBNull value into an empty
            ' string, so null columns show blank instead of throwing.
            DataGridView2.Item(0, i).Value = dt.Rows(i)("Station").ToString()
            DataGridView2.Item(1, i).Value = dt.Rows(i)("Authcode").ToString()
            DataGridView2.Item(2, i).Value = dt.Rows(i)("DTtran").ToString()
            DataGridView2.Item(3, i).Value = dt.Rows(i)("Hcode").ToString()
            DataGridView2.Item(4, i).Value = dt.Rows(i)("Invno").ToString()
            DataGridView2.Item(5, i).Value = dt.Rows(i)("Billno").ToString()
            DataGridView2.Item(6, i).Value = dt.Rows(i)("HN").ToString()
            DataGridView2.Item(7, i).Value = dt.Rows(i)("MemberNo").ToString()
            DataGridView2.Item(8, i).Value = dt.Rows(i)("Amount").ToString()
            DataGridView2.Item(9, i).Value = dt.Rows(i)("Paid").ToString()
            DataGridView2.Item(10, i).Value = dt.Rows(i)("VerCode").ToString()
            DataGridView2.Item(11, i).Value = dt.Rows(i)("Tflag").ToString()
            DataGridView2.Item(12, i).Value = dt.Rows(i)("Pid").ToString()
            DataGridView2.Item(13, i).Value = dt.Rows(i)("Name").ToString()
            DataGridView2.Item(14, i).Value = dt.Rows(i)("HMain").ToString()
            DataGridView2.Item(15, i).Value = dt.Rows(i)("PayPlan").ToString()
            DataGridView2.Item(16, i).Value = dt.Rows(i)("ClaimAmt").ToString()
            DataGridView2.Item(17, i).Value = dt.Rows(i)("OtherPayplan").ToString()
            DataGridView2.Item(18, i).Value = dt.Rows(i)("OtherPay").ToString()
            ' The last column is set to blank on every row; nothing in this form fills it.
            DataGridView2.Item(19, i).Value = ""
        Next


    End Sub


    '#####BILLitems

    Private Sub ShowDataBillItems()
        ' Lists the month's bill items in DataGridView3 and marks items that have no linked
        ' dispensing record. The grid needs at least 15 columns.
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        'OPEN Table Sqlserver

        SQL = " SELECT   SSO_RPST_BILLTRAN_items.Invno, SSO_RPST_BILLTRAN_items.SvDate, SSO_RPST_BILLTRAN_items.BillMuad, SSO_RPST_BILLTRAN_items.LCCode, SSO_RPST_BILLTRAN_items.STDCode, SSO_RPST_BILLTRAN_items.[Desc]" & _
              " , SSO_RPST_BILLTRAN_items.QTY, SSO_RPST_BILLTRAN_items.UP, SSO_RPST_BILLTRAN_items.ChargeAmt, SSO_RPST_BILLTRAN_items.ClaimUP" & _
              "               , SSO_RPST_BILLTRAN_items.ClaimAmount, SSO_RPST_BILLTRAN_items.SvRefID, SSO_RPST_BILLTRAN_items.ClaimCat  , ISNULL(SSO_RPST_BILLDISP.Dispid,'') as Dispid " & _
              " FROM     SSO_RPST_BILLDISP RIGHT OUTER JOIN" & _
              "           SSO_RPST_BILLTRAN_items ON SSO_RPST_BILLDISP.Invno = SSO_RPST_BILLTRAN_items.Invno " & _
              " where SSO_RPST_BILLTRAN_items.SvDate LIKE  '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%' "

        ' The RIGHT OUTER JOIN keeps every item, even one with no SSO_RPST_BILLDISP row sharing
        ' its Invno, and ISNULL turns that missing Dispid into an empty string. An item whose
        ' Invno matches several BILLDISP rows appears once per match. Items are filtered on their
        ' own SvDate.
        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        If isfind Then
            dt.Clear()
        End If

        DataGridView3.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            DataGridView3.Rows.Add()
            ' Holds the flag text for column 14. It is reset for each row, so a flag never carries
            ' over to the next item.
            Dim Error95 As String
            Error95 = ""
            ' An item is flagged when it has no linked dispensing record and its BillMuad text is
            ' exactly 3. For example, Dispid empty with BillMuad 3 gives a GreenYellow row
            ' labelled C_95, while Dispid empty with BillMuad 2 stays unflagged. VB's And
            ' evaluates both sides here.
            If dt.Rows(i)("Dispid").ToString() = "" And dt.Rows(i)("BillMuad").ToString() = "3" Then
                ' The colour is set on the row created by Rows.Add just above, before its cells
                ' are filled.
                DataGridView3.Rows(i).DefaultCellStyle.BackColor = Color.GreenYellow
                Error95 = "C_95"
            End If
            DataGridView3.Item(0, i).Value = dt.Rows(i)("Invno").ToString()
            DataGridView3.Item(1, i).Value = dt.Rows(i)("SvDate").ToString()
            DataGridView3.Item(2, i).Value = dt.Rows(i)("BillMuad").ToString()
            DataGridView3.Item(3, i).Value = dt.Rows(i)("LCCode").ToString()
            DataGridView3.Item(4, i).Value = dt.Rows(i)("STDCode").ToString()
            DataGridView3.Item(5, i).Value = dt.Rows(i)("Desc").ToString()
            DataGridView3.Item(6, i).Value = dt.Rows(i)("QTY").ToString()
            DataGridView3.Item(7, i).Value = dt.Rows(i)("UP").ToString()
            DataGridView3.Item(8, i).Value = dt.Rows(i)("ChargeAmt").ToString()
            DataGridView3.Item(9, i).Value = dt.Rows(i)("ClaimUP").ToString()
            DataGridView3.Item(10, i).Value = dt.Rows(i)("ClaimAmount").ToString()
            DataGridView3.Item(11, i).Value = dt.Rows(i)("SvRefID").ToString()
            DataGridView3.Item(12, i).Value = dt.Rows(i)("ClaimCat").ToString()
            DataGridView3.Item(13, i).Value = ""
            ' Column 13 stays blank and column 14 carries the flag, which is empty for rows that
            ' passed.
            DataGridView3.Item(14, i).Value = Error95
        Next

    End Sub

    ''' <summary>
    ''' Shows the month's dispensing headers together with totals from their items, and colours rows
    ''' whose numbers disagree. The grid needs 20 columns.
    ''' </summary>
    Private Sub ShowDataDispensing()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String
        'OPEN Table Sqlserver

        SQL = " SELECT   bd.[ProviderlD] ,bd.Dispid, bd.Invno, bd.HN, bd.PID, bd.Prescdt, bd.Dispdt, bd.Prescb, bd.ChargeAmt, bd.ClaimAmt"
        SQL &= "         , bd.Paid, bd.OtherPay, bd.Reimburser, bd.BenefitPlan, bd.DispeStat, bd.SvID, bd.DayCover "
        ' SUM and COUNT over the joined item rows give each header its item charge total and item
        ' count. Every non-aggregated header column is repeated in GROUP BY, so each Dispid yields
        ' one row. The INNER JOIN leaves out headers that have no items.
        SQL &= " 				  ,SUM(bdi.ChargeAmt)  as ChargeAmtItem"
        SQL &= " 				  ,bd.Itemcnt"
        SQL &= " 			      , count(bdi.DispID)  as CountItem"
        SQL &= " FROM    SSO_RPST_BILLDISP as   bd   INNER JOIN"
        SQL &= "               SSO_RPST_BILLDISP_items as  bdi  ON bd.Dispid = bdi.DispID"
        ' The month filter uses the prescription date Prescdt, not Dispdt.
        SQL &= " WHERE  bd.Prescdt LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  "
        SQL &= " group by  bd.[ProviderlD] , bd.Dispid, bd.Invno, bd.HN, bd.PID, bd.Prescdt, bd.Dispdt, bd.Prescb, bd.Itemcnt, bd.ChargeAmt, bd.ClaimAmt"
        SQL &= " , bd.Paid, bd.OtherPay, bd.Reimburser, bd.BenefitPlan, bd.DispeStat, bd.SvID, bd.DayCover "

        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        If isfind Then
            dt.Clear()
        End If

        DataGridView4.Rows.Clear()
        For i = 0 To dt.Rows.Count - 1
            DataGridView4.Rows.Add()

            ' Three independent flags, reset for each row, so codes from one row never show on the
            ' next.
            Dim Error98, Error91, Error93 As String
            Error98 = ""
            Error91 = ""
            Error93 = ""
            ' All three checks compare ToString results, so two values count as equal only when
            ' their text matches exactly. If ChargeAmt and ClaimAmt render differently, the row
            ' turns Pink and gets the 98 text.
            If dt.Rows(i)("ChargeAmt").ToString() <> dt.Rows(i)("ClaimAmt").ToString() Then
                DataGridView4.Rows(i).DefaultCellStyle.BackColor = Color.Pink
                Error98 = " 98 , B1, A4 "
            End If
            ' Flags a header whose stored Itemcnt differs from the number of joined item rows. For
            ' example, Itemcnt 3 with two items gives CountItem 2, which sets Plum and adds 91.
            If dt.Rows(i)("Itemcnt").ToString() <> dt.Rows(i)("CountItem").ToString() Then
                DataGridView4.Rows(i).DefaultCellStyle.BackColor = Color.Plum
                Error91 = " 91 "
            End If
            ' Each later failing check overwrites the back colour, so the colour shows the last
            ' failed check while column 19 lists every failed code. For example, failing 98 and 93
            ' but passing 91 leaves the row PowderBlue with the text " 98 , B1, A4  93 ".
            If dt.Rows(i)("ChargeAmt").ToString() <> dt.Rows(i)("ChargeAmtItem").ToString() Then
                DataGridView4.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                Error93 = " 93 "
            End If

            DataGridView4.Item(0, i).Value = dt.Rows(i)("ProviderlD").ToString()
            DataGridView4.Item(1, i).Value = dt.Rows(i)("Dispid").ToString()
            DataGridView4.Item(2, i).Value = dt.Rows(i)("Invno").ToString()
            DataGridView4.Item(3, i).Value = dt.Rows(i)("HN").ToString()
            DataGridView4.Item(4, i).Value = dt.Rows(i)("PID").ToString()
            DataGridView4.Item(5, i).Value = dt.Rows(i)("Prescdt").ToString()
            DataGridView4.Item(6, i).Value = dt.Rows(i)("Dispdt").ToString()
            DataGridView4.Item(7, i).Value = dt.Rows(i)("Prescb").ToString()
            DataGridView4.Item(8, i).Value = dt.Rows(i)("Itemcnt").ToString()
            DataGridView4.Item(9, i).Value = dt.Rows(i)("ChargeAmt").ToString()
            DataGridView4.Item(10, i).Value = dt.Rows(i)("ClaimAmt").ToString()
            DataGridView4.Item(11, i).Value = dt.Rows(i)("Paid").ToString()
            DataGridView4.Item(12, i).Value = dt.Rows(i)("OtherPay").ToString()
            DataGridView4.Item(13, i).Value = dt.Rows(i)("Reimburser").ToString()
            DataGridView4.Item(14, i).Value = dt.Rows(i)("BenefitPlan").ToString()
            DataGridView4.Item(15, i).Value = dt.Rows(i)("DispeStat").ToString()
            DataGridView4.Item(16, i).Value = dt.Rows(i)("SvID").ToString()
            DataGridView4.Item(17, i).Value = dt.Rows(i)("DayCover").ToString()
            DataGridView4.Item(18, i).Value = ""
            ' The empty-string pieces add nothing, so the cell is just the three codes
            ' concatenated in check order.
            DataGridView4.Item(19, i).Value = "" & Error98 & "" & Error91 & "" & Error93 & ""

        Next

    End Sub
    '#####Dispensing
    Private Sub ShowDataDispensItems()
        ' Lists the items of the month's dispensings in DataGridView5. The join to
        ' SSO_RPST_BILLDISP exists only to filter items by their header's Prescdt, and it drops
        ' items with no matching header.
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        'OPEN Table Sqlserver

        SQL = " SELECT    bdi.DispID, bdi.PrdCat, bdi.Hospdrgid, bdi.DrgID, bdi.dfsCode, bdi.dfsText, bdi.Packsize, bdi.sigCode, bdi.sigText, bdi.Quantity, bdi.UnitPrice" & _
              "               , bdi.ChargeAmt, bdi.ReimbPrice, bdi.ReimbAmt, bdi.PrdSeCode, bdi.Claimcont, bdi.ClaimCat, bdi.MultiDisp, bdi.SupplyFor " & _
              " FROM     SSO_RPST_BILLDISP_items as bdi INNER JOIN" &
              "          SSO_RPST_BILLDISP as bd ON bdi.DispID = bd.Dispid " &
              " WHERE  bd.Prescdt LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  "


        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        If isfind Then
            dt.Clear()
        End If

        DataGridView5.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            DataGridView5.Rows.Add()
            DataGridView5.Item(0, i).Value = dt.Rows(i)("DispID").ToString()
            DataGridView5.Item(1, i).Value = dt.Rows(i)("PrdCat").ToString()
            DataGridView5.Item(2, i).Value = dt.Rows(i)("Hospdrgid").ToString()
            DataGridView5.Item(3, i).Value = dt.Rows(i)("DrgID").ToString()
            DataGridView5.Item(4, i).Value = dt.Rows(i)("dfsCode").ToString()
            DataGridView5.Item(5, i).Value = dt.Rows(i)("dfsText").ToString()
            DataGridView5.Item(6, i).Value = dt.Rows(i)("Packsize").ToString()
            DataGridView5.Item(7, i).Value = dt.Rows(i)("sigCode").ToString()
            DataGridView5.Item(8, i).Value = dt.Rows(i)("sigText").ToString()
            DataGridView5.Item(9, i).Value = dt.Rows(i)("Quantity").ToString()
            DataGridView5.Item(10, i).Value = dt.Rows(i)("UnitPrice").ToString()
            DataGridView5.Item(11, i).Value = dt.Rows(i)("ChargeAmt").ToString()
            DataGridView5.Item(12, i).Value = dt.Rows(i)("ReimbPrice").ToString()
            DataGridView5.Item(13, i).Value = dt.Rows(i)("ReimbAmt").ToString()
            DataGridView5.Item(14, i).Value = dt.Rows(i)("PrdSeCode").ToString()

            DataGridView5.Item(15, i).Value = dt.Rows(i)("Claimcont").ToString()
            DataGridView5.Item(16, i).Value = dt.Rows(i)("ClaimCat").ToString()
            DataGridView5.Item(17, i).Value = dt.Rows(i)("MultiDisp").ToString()
            DataGridView5.Item(18, i).Value = dt.Rows(i)("SupplyFor").ToString()
            ' Column 19 is set to blank on each row, so the grid needs 20 columns.
            DataGridView5.Item(19, i).Value = ""

        Next


    End Sub

    ''' <summary>
    ''' Lists the month's outpatient service rows, filtered on BegDT, in DataGridView6, which needs
    ''' 23 columns.
    ''' </summary>
    Private Sub ShowDataOPServices()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        'OPEN Table Sqlserver

        SQL = " SELECT   Invno, SvID, Class, Hcode, SUBSTRING(Invno ,1,7) as HN, Pid, CareAccount, TypeServ, Typeln, TypeOut, DTAppoint, SvPID, Clinic " &
                "         , BegDT, EndDT, LcCode, CodeSet, STDCode, SvCharge, Completion, SvTxCode, ClaimCat" &
                " FROM     SSO_RPST_OPServices " &
                " WHERE  BegDT LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  "

        ' The HN shown in this grid is the first seven characters of Invno, computed by SUBSTRING
        ' in the query. ExportOPServices instead selects the stored HN column.
        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        If isfind Then
            dt.Clear()
        End If

        DataGridView6.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            DataGridView6.Rows.Add()
            DataGridView6.Item(0, i).Value = dt.Rows(i)("Invno").ToString()
            DataGridView6.Item(1, i).Value = dt.Rows(i)("SvID").ToString()
            DataGridView6.Item(2, i).Value = dt.Rows(i)("Class").ToString()
            DataGridView6.Item(3, i).Value = dt.Rows(i)("Hcode").ToString()
            DataGridView6.Item(4, i).Value = dt.Rows(i)("HN").ToString()
            DataGridView6.Item(5, i).Value = dt.Rows(i)("Pid").ToString()
            DataGridView6.Item(6, i).Value = dt.Rows(i)("CareAccount").ToString()
            DataGridView6.Item(7, i).Value = dt.Rows(i)("TypeServ").ToString()
            DataGridView6.Item(8, i).Value = dt.Rows(i)("Typeln").ToString()
            DataGridView6.Item(9, i).Value = dt.Rows(i)("TypeOut").ToString()
            DataGridView6.Item(10, i).Value = dt.Rows(i)("DTAppoint").ToString()
            DataGridView6.Item(11, i).Value = dt.Rows(i)("SvPID").ToString()
            DataGridView6.Item(12, i).Value = dt.Rows(i)("Clinic").ToString()
            DataGridView6.Item(13, i).Value = dt.Rows(i)("BegDT").ToString()
            DataGridView6.Item(14, i).Value = dt.Rows(i)("EndDT").ToString()
            DataGridView6.Item(15, i).Value = dt.Rows(i)("LcCode").ToString()
            DataGridView6.Item(16, i).Value = dt.Rows(i)("CodeSet").ToString()
            DataGridView6.Item(17, i).Value = dt.Rows(i)("STDCode").ToString()
            DataGridView6.Item(18, i).Value = dt.Rows(i)("SvCharge").ToString()
            DataGridView6.Item(19, i).Value = dt.Rows(i)("Completion").ToString()
            DataGridView6.Item(20, i).Value = dt.Rows(i)("SvTxCode").ToString()
            DataGridView6.Item(21, i).Value = dt.Rows(i)("ClaimCat").ToString()
            ' Column 22 is set to blank on each row.
            DataGridView6.Item(22, i).Value = ""
        Next


    End Sub
    ''' <summary>
    ''' Lists diagnosis rows in DataGridView7 for services whose BegDT falls in the month. The INNER
    ''' JOIN on SvID drops diagnosis rows with no matching service. BegDT is selected but not shown.
    ''' </summary>
    Private Sub ShowDataOPDx()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        'OPEN Table Sqlserver

        SQL = " SELECT  SSO_RPST_OPx.Class, SSO_RPST_OPx.SvID, SSO_RPST_OPx.SL, SSO_RPST_OPx.CodeSet, SSO_RPST_OPx.Code, SSO_RPST_OPx.[Desc], SSO_RPST_OPServices.BegDT" &
                " FROM     SSO_RPST_OPx INNER JOIN" &
                "           SSO_RPST_OPServices ON SSO_RPST_OPx.SvID = SSO_RPST_OPServices.SvID " &
                " WHERE SSO_RPST_OPServices.BegDT LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  "

        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)

        If isfind Then
            dt.Clear()
        End If

        DataGridView7.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            DataGridView7.Rows.Add()
            DataGridView7.Item(0, i).Value = dt.Rows(i)("Class").ToString()
            DataGridView7.Item(1, i).Value = dt.Rows(i)("SvID").ToString()
            DataGridView7.Item(2, i).Value = dt.Rows(i)("SL").ToString()
            DataGridView7.Item(3, i).Value = dt.Rows(i)("CodeSet").ToString()
            DataGridView7.Item(4, i).Value = dt.Rows(i)("Code").ToString()
            DataGridView7.Item(5, i).Value = dt.Rows(i)("Desc").ToString()
            DataGridView7.Item(6, i).Value = ""
        Next


    End Sub

    '##################################################### create md5 fn  ############################################################

    Public Function GetMD5(ByVal filePath As String)
        ' Returns the MD5 of a file as 32 uppercase hex characters, two per digest byte. The bytes
        ' hashed are those of the file at tmpfileinfo, and filePath is never read, so the caller
        ' must set tmpfileinfo first.
        Dim MD5 As MD5CryptoServiceProvider
        Dim file As FileStream
        Dim bMD5() As Byte
        Dim result As New StringBuilder

        MD5 = New MD5CryptoServiceProvider
        ' Opened read-only with FileShare.Read and an 8192-byte buffer. If the file is missing,
        ' the constructor throws and no hash is returned.
        file = New FileStream(tmpfileinfo, FileMode.Open, FileAccess.Read, FileShare.Read, 8192)
        ' ComputeHash reads the stream to its end and also keeps the digest in MD5.Hash, which is
        ' read after the stream is closed.
        MD5.ComputeHash(file)
        file.Close()
        bMD5 = MD5.Hash

        ' Each byte becomes two uppercase hex digits through the X2 format; for example, byte 10
        ' gives 0A and byte 255 gives FF.
        For Each b As Byte In bMD5
            result.Append(String.Format("{0:X2}", b))
        Next

        Return result.ToString

    End Function

    '=================================================== end md5 fn ===============================================================

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Starts an export run. It finds the month's session row, builds a new output folder name
        ' from it, creates the folder if absent, then writes the three claim files into it.
        Dim datetimeNow As DateTime
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim SQL As String

        SQL = " SELECT  HospCode, HospName, GenDT, SessionID, RecordCountTran, RecordCountDis, RecordCountOP, BillTranData" &
                " FROM     SSO_RPST_SessionID " &
                " WHERE  BillTranData = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "' "

        ' If no session row matches the month key, dt.Rows(0) below throws, and no folder or file
        ' is created.
        dt = SQLDataReader_AT43("ComCenter", SQL, cmd)
        ' Captured once, so the folder name uses a single reading of the clock.
        datetimeNow = DateTime.Now
        ' The folder name is a fixed prefix, the trimmed SessionID, _01_, the shifted yyyyMMdd
        ' number, a hyphen and the current HHmmss. Runs in different seconds get different
        ' folders. Two runs in the same second share one folder, and the second run's files
        ' replace the first's.
        strFolder = "D:\SSOP_RPST\10738_SSOPBIL_" & dt.Rows(0)("SessionID").ToString.Trim & "_01_" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & "-" & datetimeNow.ToString("HHmmss") & ""

        ' Late-bound COM object, so FolderExists and CreateFolder are resolved at run time.
        objFSO = CreateObject("Scripting.FileSystemObject")

        ' Checking first keeps CreateFolder from raising an error for a folder that already
        ' exists.
        If Not objFSO.FolderExists(strFolder) Then
            objFSO.CreateFolder(strFolder)
        End If


        ' The three exports share strFolder, tmpfileinfo and tmpline. Each opens the template
        ' afresh, so their order changes only the file timestamps and what tmpline holds.
        Call ExportBillTrans()
        Call ExportBillDips()
        Call ExportOPServices()

    End Sub


    Private Sub ExportBillTrans()

        ' Writes BILLTRAN plus the shifted date number plus .TXT. It copies template header lines
        ' with session values filled in, writes one line per BILLTRAN row and then one per bill
        ' item, each between section tags taken from the template, and ends with the checksum
        ' line.
        Dim cmd As New SqlCommand
        Dim Filename As String
        Dim Filestream As System.IO.Stream
        Dim Filestream2 As System.IO.FileStream
        Dim Filestream3 As System.IO.FileStream
        Dim StreamReader2 As System.IO.StreamReader
        Dim MD5Checksum As String
        Dim SQL As String

        ' The name uses the shifted yyyyMMdd number, so it includes the day even though the data
        ' covers the whole month.
        Filename = "" & strFolder & "\" & "BILLTRAN" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT"

        ' Set before anything else, so GetMD5 at the end hashes this file.
        tmpfileinfo = Filename

        ' Create empties an existing file, so a second export into the same folder leaves none of
        ' the earlier file's bytes after the new content.
        Filestream2 = New System.IO.FileStream("" & strFolder & "\" & "BILLTRAN" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT", IO.FileMode.Create, IO.FileAccess.Write)
        ' The writer and the template reader both use code page 874, so characters copied from the
        ' template are written back in the same encoding.
        Dim StreamWriter2 As New System.IO.StreamWriter(Filestream2, System.Text.Encoding.GetEncoding(874))

        ' One template reader serves the whole method. Each While loop below resumes where the
        ' previous one stopped, so the tags must appear in the template in the order the loops
        ' look for them.
        Filestream = New System.IO.FileStream("C:\IxvaRen\SSOP.txt", IO.FileMode.Open, IO.FileAccess.Read)
        StreamReader2 = New System.IO.StreamReader(Filestream, System.Text.Encoding.GetEncoding(874))

        Dim rd2 As New DataTable

        SQL = " SELECT  HospCode, HospName, GenDT, SessionID, RecordCountTran, RecordCountDis, RecordCountOP, BillTranData" & _
              " FROM     SSO_RPST_SessionID " & _
              " WHERE  BillTranData = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "' "



        ' rd2 supplies the header values. Like Button1_Click it reads Rows(0), and it throws if
        ' the month has no session row.
        rd2 = SQLDataReader_AT43("ComCenter", SQL, cmd)

        ' Copies only lines that start with the listed tags and drops every other template line.
        ' StartsWith is case-sensitive and sees leading spaces, so an indented tag is skipped.
        ' Peek returns -1 at end of file, which ends the loop if no <BILLTRAN> line exists.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()
            If line.StartsWith("<?xml") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<ClaimRec") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<Header>") Then
                StreamWriter2.WriteLine(line)
            End If

            If line.StartsWith("<HCODE>") Then

                StreamWriter2.WriteLine(line)

            End If

            If line.StartsWith("<HNAME>") Then

                StreamWriter2.WriteLine(line)

            End If

            If line.StartsWith("<DATETIME>") Then
                ' The template's DATETIME value is replaced with the session's trimmed GenDT.
                StreamWriter2.WriteLine("<DATETIME>" & rd2.Rows(0)("GenDT").ToString.Trim() & "</DATETIME>")
            End If

            If line.StartsWith("<SESSNO>") Then
                StreamWriter2.WriteLine("<SESSNO>" & rd2.Rows(0)("SessionID").ToString.Trim() & "</SESSNO>")
            End If

            If line.StartsWith("<RECCOUNT>") Then
                ' The record count comes from the stored RecordCountTran, not from the number of
                ' rows written below.
                StreamWriter2.WriteLine("<RECCOUNT>" & rd2.Rows(0)("RecordCountTran").ToString.Trim() & "</RECCOUNT>")
            End If

            If line.StartsWith("</Header>") Then

                StreamWriter2.WriteLine(line)

            End If
            ' At the section start the tag is written and copying stops, so the data rows follow
            ' it directly.
            If line.StartsWith("<BILLTRAN>") Then

                StreamWriter2.WriteLine("<BILLTRAN>")
                Exit While
            End If

        End While

        '############### BILLTRAN
        Dim DtHeader As New DataTable

        ' Rows are picked when the first seven characters of DTtran equal the month key.
        SQL = " SELECT   Station, Authcode, DTtran, Hcode, Invno, Billno, HN, MemberNo, Amount, Paid, VerCode" &
              "               , Tflag, Pid, Name, HMain, PayPlan, ClaimAmt, OtherPayplan, OtherPay  " &
                " FROM     SSO_RPST_BILLTRAN " &
                " WHERE  SUBSTRING(DTtran ,1,7) = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "' "

        DtHeader = SQLDataReader_AT43("ComCenter", SQL, cmd)

        Dim stBillt0 As String
        Dim vStation, vAuthcode, vRefno, vHcode, vInvno, vBillno, vHN, vMemberNo, vAmount, vPaid, vVerCode As String
        Dim vTflag, vPid, vName, vHMain, vPayPlan, vCliamAmt, vOtherPayplan, vOtherPay As String

        ' One output line per BILLTRAN row. With no rows, nothing is written between the section
        ' tags.
        For i2 As Integer = 0 To DtHeader.Rows.Count - 1
            ' Trim drops padding that would otherwise become part of a field in the pipe-delimited
            ' line.
            vStation = DtHeader.Rows(i2)("Station").ToString().Trim
            vAuthcode = DtHeader.Rows(i2)("Authcode").ToString().Trim
            vRefno = DtHeader.Rows(i2)("DTtran").ToString().Trim
            vHcode = DtHeader.Rows(i2)("Hcode").ToString().Trim
            vInvno = DtHeader.Rows(i2)("Invno").ToString().Trim
            vBillno = DtHeader.Rows(i2)("Billno").ToString().Trim
            vHN = DtHeader.Rows(i2)("HN").ToString().Trim
            vMemberNo = DtHeader.Rows(i2)("MemberNo").ToString().Trim
            vAmount = DtHeader.Rows(i2)("Amount").ToString().Trim
            vPaid = DtHeader.Rows(i2)("Paid").ToString().Trim
            vVerCode = DtHeader.Rows(i2)("VerCode").ToString().Trim
            vTflag = DtHeader.Rows(i2)("Tflag").ToString().Trim
            vPid = DtHeader.Rows(i2)("Pid").ToString().Trim
            vName = DtHeader.Rows(i2)("Name").ToString().Trim
            vHMain = DtHeader.Rows(i2)("HMain").ToString().Trim
            vPayPlan = DtHeader.Rows(i2)("PayPlan").ToString().Trim
            vCliamAmt = DtHeader.Rows(i2)("ClaimAmt").ToString().Trim
            vOtherPayplan = DtHeader.Rows(i2)("OtherPayplan").ToString().Trim
            vOtherPay = DtHeader.Rows(i2)("OtherPay").ToString().Trim


            ' Fields are joined with | in SELECT order, with nothing at either end. A | inside a
            ' value is written as is and would shift the later fields. DTtran goes into the third
            ' field through vRefno.
            stBillt0 = "" & "" & vStation & "" & "|" & "" & vAuthcode & "" & "|" & "" & vRefno & "" & "|" & "" & vHcode & "" & "|" & "" & _
            vInvno & "" & "|" & "" & vBillno & "" & "|" & "" & vHN & "" & "|" & "" & vMemberNo & "" & "|" & "" & vAmount & "" & "|" & "" & _
            vPaid & "" & "|" & "" & vVerCode & "" & "|" & "" & vTflag & "" & "|" & "" & vPid & "" & "|" & "" & vName & "" & "|" & "" & _
            vHMain & "" & "|" & "" & vPayPlan & "" & "|" & "" & vCliamAmt & "" & "|" & "" & vOtherPayplan & "" & "|" & "" & vOtherPay & ""

            StreamWriter2.WriteLine(stBillt0)
        Next
        ' Looks for the closing tag and then the next section's opening tag; both are written as
        ' fixed strings rather than copied.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()

            If line.StartsWith("</BILLTRAN>") Then
                StreamWriter2.WriteLine("</BILLTRAN>")
            End If
            If line.StartsWith("<BillItems>") Then
                StreamWriter2.WriteLine("<BillItems>")
                Exit While
            End If

        End While

        '################################ BillItem

        Dim Dtitem As New DataTable

        ' Items are tied to the month through their bill's DTtran, not their own SvDate. The INNER
        ' JOIN drops items whose Invno has no BILLTRAN row, and an Invno shared by several bills
        ' repeats its items once per bill.
        SQL = " SELECT  SSO_RPST_BILLTRAN_items.Invno, SSO_RPST_BILLTRAN_items.SvDate, SSO_RPST_BILLTRAN_items.BillMuad, SSO_RPST_BILLTRAN_items.LCCode, SSO_RPST_BILLTRAN_items.STDCode, " & _
                    "                   SSO_RPST_BILLTRAN_items.[Desc], SSO_RPST_BILLTRAN_items.QTY, SSO_RPST_BILLTRAN_items.UP, SSO_RPST_BILLTRAN_items.ChargeAmt, SSO_RPST_BILLTRAN_items.ClaimUP, SSO_RPST_BILLTRAN_items.ClaimAmount, " & _
                    "                   SSO_RPST_BILLTRAN_items.SvRefID, SSO_RPST_BILLTRAN_items.ClaimCat" & _
                    " FROM     SSO_RPST_BILLTRAN_items INNER JOIN" & _
                    "                   SSO_RPST_BILLTRAN ON SSO_RPST_BILLTRAN_items.Invno = SSO_RPST_BILLTRAN.Invno" & _
                    " WHERE  SUBSTRING(SSO_RPST_BILLTRAN.DTtran ,1,7) = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "' "

        Dtitem = SQLDataReader_AT43("ComCenter", SQL, cmd)

        Dim vInvnoItem, vSvDate, vBillMuad, vLCCode, vSTDCode, vDesc, vQTY, vUP, vChargeAmt, vClaimUP, vClaimAmount, vSvRefID, vClaimCat As String

        ' Each item line has 13 fields in SELECT order.
        For D21 As Integer = 0 To Dtitem.Rows.Count - 1
            vInvnoItem = Dtitem.Rows(D21)("Invno").ToString().Trim
            vSvDate = Dtitem.Rows(D21)("SvDate").ToString().Trim
            vBillMuad = Dtitem.Rows(D21)("BillMuad").ToString().Trim
            vLCCode = Dtitem.Rows(D21)("LCCode").ToString().Trim
            vSTDCode = Dtitem.Rows(D21)("STDCode").ToString().Trim
            vDesc = Dtitem.Rows(D21)("Desc").ToString().Trim
            vQTY = Dtitem.Rows(D21)("QTY").ToString().Trim
            vUP = Dtitem.Rows(D21)("UP").ToString().Trim
            vChargeAmt = Dtitem.Rows(D21)("ChargeAmt").ToString().Trim
            vClaimUP = Dtitem.Rows(D21)("ClaimUP").ToString().Trim
            vClaimAmount = Dtitem.Rows(D21)("ClaimAmount").ToString().Trim
            vSvRefID = Dtitem.Rows(D21)("SvRefID").ToString().Trim
            vClaimCat = Dtitem.Rows(D21)("ClaimCat").ToString().Trim


            stBillt0 = "" & "" & vInvnoItem & "" & "|" & "" & vSvDate & "" & "|" & "" & vBillMuad & "" & "|" & "" & _
            vLCCode & "" & "|" & "" & vSTDCode & "" & "|" & "" & vDesc & "" & "|" & "" & vQTY & "" & "|" & "" & _
            vUP & "" & "|" & "" & vChargeAmt & "" & "|" & "" & vClaimUP & "" & "|" & "" & vClaimAmount & "" & "|" & "" & _
            vSvRefID & "" & "|" & "" & vClaimCat & ""

            StreamWriter2.WriteLine(stBillt0)
        Next

        ' Writes </BillItems> and then the closing </ClaimRec>. Reaching </ClaimRec> stops the
        ' copying.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()

            If line.StartsWith("</BillItems>") Then
                StreamWriter2.WriteLine("</BillItems>")
            End If
            If line.StartsWith("</ClaimRec>") Then
                StreamWriter2.WriteLine("</ClaimRec>")
                Exit While
            End If

        End While


        ' Reads whatever follows </ClaimRec> in the template into tmpline. None of it goes into
        ' the output file.
        While Not StreamReader2.EndOfStream
            tmpline = tmpline & StreamReader2.ReadLine
        End While

        ' The writer is closed before the file is reopened, so its buffered text reaches the file
        ' first.
        StreamReader2.Close()

        StreamWriter2.Close()
        Filestream2.Close()
        Filestream.Close()
        Dim StreamReader As System.IO.StreamReader
        ' The same name as the file written above, so the checksum goes into that file on any host.
        Filestream3 = New System.IO.FileStream("" & strFolder & "\" & "BILLTRAN" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT", IO.FileMode.Open, IO.FileAccess.Read)
        StreamReader = New System.IO.StreamReader(Filestream3, System.Text.Encoding.GetEncoding(874))

        While Not StreamReader.EndOfStream
            tmpline = tmpline & StreamReader.ReadLine
        End While
        StreamReader.Close()

        ' The hash is taken over the file at tmpfileinfo as it stands now, before the EndNote line
        ' is appended, so the checksum does not cover itself.
        MD5Checksum = GetMD5(tmpline)

        'Export file
        Dim writer As System.IO.StreamWriter
        Dim outFile As FileInfo
        outFile = New System.IO.FileInfo("" & strFolder & "\" & "BILLTRAN" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT")
        ' AppendText adds at the end without truncating. Write adds no newline, so the EndNote
        ' line ends the file with no line break.
        writer = outFile.AppendText
        writer.Write("<?EndNote Checksum=" & Chr(34) & MD5Checksum & Chr(34) & "?>")

        writer.Flush()
        writer.Close()

    End Sub
    'bill dispense
    Protected Sub ExportBillDips()
        ' Same template-driven flow as ExportBillTrans, for the BILLDISP file. It uses the
        ' Dispensing and DispensedItems sections and takes RecordCountDis as the count.
        Dim cmd As New SqlCommand
        Dim Filename As String
        Dim Filestream As System.IO.Stream
        Dim Filestream2 As System.IO.FileStream
        Dim Filestream3 As System.IO.FileStream
        Dim StreamReader2 As System.IO.StreamReader
        Dim MD5Checksum As String
        Dim SQL As String


        Filename = "" & strFolder & "\" & "BILLDISP" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT"

        ' Points GetMD5 at this export's file.
        tmpfileinfo = Filename

        Filestream2 = New System.IO.FileStream("" & strFolder & "\" & "BILLDISP" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT", IO.FileMode.Create, IO.FileAccess.Write)
        Dim StreamWriter2 As New System.IO.StreamWriter(Filestream2, System.Text.Encoding.GetEncoding(874))

        Filestream = New System.IO.FileStream("C:\IxvaRen\SSOP.txt", IO.FileMode.Open, IO.FileAccess.Read)
        StreamReader2 = New System.IO.StreamReader(Filestream, System.Text.Encoding.GetEncoding(874))

        Dim rd2 As New DataTable

        SQL = " SELECT  HospCode, HospName, GenDT, SessionID, RecordCountTran, RecordCountDis, RecordCountOP, BillTranData" & _
        " FROM     SSO_RPST_SessionID " & _
        " WHERE  BillTranData = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "' "


        rd2 = SQLDataReader_AT43("ComCenter", SQL, cmd)

        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()
            If line.StartsWith("<?xml") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<ClaimRec") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<Header>") Then
                StreamWriter2.WriteLine(line)
            End If

            If line.StartsWith("<HCODE>") Then

                StreamWriter2.WriteLine(line)

            End If

            If line.StartsWith("<HNAME>") Then

                StreamWriter2.WriteLine(line)

            End If

            If line.StartsWith("<DATETIME>") Then
                ' Unlike the BILLTRAN file, DATETIME here comes from the picker, moved back 543
                ' years, formatted yyyy-MM-dd, plus a fixed T15:00:00. AddYears keeps the month
                ' and day, so the picked day appears here rather than the session's GenDT.
                StreamWriter2.WriteLine("<DATETIME>" & DateTimePicker1.Value.Date.AddYears(-543).ToString("yyyy-MM-dd") & "T15:00:00</DATETIME>")
            End If

            If line.StartsWith("<SESSNO>") Then
                StreamWriter2.WriteLine("<SESSNO>" & rd2.Rows(0)("SessionID").ToString.Trim() & "</SESSNO>")
            End If

            If line.StartsWith("<RECCOUNT>") Then
                ' The count comes from the stored RecordCountDis.
                StreamWriter2.WriteLine("<RECCOUNT>" & rd2.Rows(0)("RecordCountDis").ToString.Trim() & "</RECCOUNT>")
            End If

            If line.StartsWith("</Header>") Then

                StreamWriter2.WriteLine(line)

            End If

            ' The section tag is copied as read, so any text after it on the same line is kept.
            If line.StartsWith("<Dispensing>") Then
                StreamWriter2.WriteLine(line)

                Exit While
            End If

        End While

        '############### Dispensing

        Dim DtHeader As New DataTable

        ' Same grouped query as the dispensing grid: headers without items are left out and each
        ' Dispid gives one line. The two aggregate columns are selected but not written.
        SQL = " SELECT   bd.[ProviderlD] ,bd.Dispid, bd.Invno, bd.HN, bd.PID, bd.Prescdt, bd.Dispdt, bd.Prescb, bd.ChargeAmt, bd.ClaimAmt" & _
              "         , bd.Paid, bd.OtherPay, bd.Reimburser, bd.BenefitPlan, bd.DispeStat, bd.SvID, bd.DayCover " & _
              " 				  ,SUM(bdi.ChargeAmt)  as ChargeAmtItem" & _
              " 				  ,bd.Itemcnt" & _
              " 			      , count(bdi.DispID)  as CountItem" & _
              " FROM    SSO_RPST_BILLDISP as   bd   INNER JOIN" & _
              "               SSO_RPST_BILLDISP_items as  bdi  ON bd.Dispid = bdi.DispID" & _
              " WHERE  bd.Prescdt LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  " & _
              " group by  bd.[ProviderlD] , bd.Dispid, bd.Invno, bd.HN, bd.PID, bd.Prescdt, bd.Dispdt, bd.Prescb, bd.Itemcnt, bd.ChargeAmt, bd.ClaimAmt" & _
              " , bd.Paid, bd.OtherPay, bd.Reimburser, bd.BenefitPlan, bd.DispeStat, bd.SvID, bd.DayCover "

        DtHeader = SQLDataReader_AT43("ComCenter", SQL, cmd)

        Dim stBillt0 As String
        Dim vProviderlD, vDispid, vInvno, vHN, vPID, vPrescdt, vDispdt, vPrescb, vItemcnt, vChargeAmt, vClaimAmt As String
        Dim vPaid, vOtherPay, vReimburser, vBenefitPlan, vDispeStat, vSvID, vDayCover As String

        ' Each header line has 18 fields; ChargeAmtItem and CountItem are not among them.
        For i2 As Integer = 0 To DtHeader.Rows.Count - 1

            vProviderlD = DtHeader.Rows(i2)("ProviderlD").ToString().Trim
            vDispid = DtHeader.Rows(i2)("Dispid").ToString().Trim
            vInvno = DtHeader.Rows(i2)("Invno").ToString().Trim
            vHN = DtHeader.Rows(i2)("HN").ToString().Trim
            vPID = DtHeader.Rows(i2)("PID").ToString().Trim
            vPrescdt = DtHeader.Rows(i2)("Prescdt").ToString().Trim
            vDispdt = DtHeader.Rows(i2)("Dispdt").ToString().Trim
            vPrescb = DtHeader.Rows(i2)("Prescb").ToString().Trim
            vItemcnt = DtHeader.Rows(i2)("Itemcnt").ToString().Trim
            vChargeAmt = DtHeader.Rows(i2)("ChargeAmt").ToString().Trim
            vClaimAmt = DtHeader.Rows(i2)("ClaimAmt").ToString().Trim
            vPaid = DtHeader.Rows(i2)("Paid").ToString().Trim
            vOtherPay = DtHeader.Rows(i2)("OtherPay").ToString().Trim
            vReimburser = DtHeader.Rows(i2)("Reimburser").ToString().Trim
            vBenefitPlan = DtHeader.Rows(i2)("BenefitPlan").ToString().Trim
            vDispeStat = DtHeader.Rows(i2)("DispeStat").ToString().Trim
            vSvID = DtHeader.Rows(i2)("SvID").ToString().Trim
            vDayCover = DtHeader.Rows(i2)("DayCover").ToString().Trim


            ' Itemcnt is the ninth field, between Prescb and ChargeAmt.
            stBillt0 = "" & "" & vProviderlD & "" & "|" & "" & vDispid & "" & "|" & "" & vInvno & "" & "|" & "" & vHN & _
            "" & "|" & "" & vPID & "" & "|" & "" & vPrescdt & "" & "|" & "" & vDispdt & "" & "|" & "" & vPrescb & "" & "|" & _
            "" & vItemcnt & "" & "|" & "" & vChargeAmt & "" & "|" & "" & vClaimAmt & "" & "|" & "" & vPaid & "" & "|" & "" & vOtherPay & "" & "|" & "" & _
            vReimburser & "" & "|" & "" & vBenefitPlan & "" & "|" & "" & vDispeStat & "" & "|" & "" & vSvID & "" & "|" & "" & _
            vDayCover & ""
            StreamWriter2.WriteLine(stBillt0)
        Next
        ' Copies </Dispensing> and then <DispensedItems> from the template before the item lines.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()

            If line.StartsWith("</Dispensing>") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<DispensedItems>") Then
                StreamWriter2.WriteLine(line)
                Exit While
            End If

        End While

        '################################ dispensitem

        Dim Dtitem As New DataTable

        ' Items are picked by their header's Prescdt. The INNER JOIN keeps only items that have a
        ' matching header.
        SQL = " SELECT    bdi.DispID, bdi.PrdCat, bdi.Hospdrgid, bdi.DrgID, bdi.dfsCode, bdi.dfsText, bdi.Packsize, bdi.sigCode, bdi.sigText, bdi.Quantity, bdi.UnitPrice" & _
               "               , bdi.ChargeAmt, bdi.ReimbPrice, bdi.ReimbAmt, bdi.PrdSeCode, bdi.Claimcont, bdi.ClaimCat, bdi.MultiDisp, bdi.SupplyFor " & _
              " FROM     SSO_RPST_BILLDISP_items as bdi INNER JOIN" & _
              "          SSO_RPST_BILLDISP as bd ON bdi.DispID = bd.Dispid " & _
              " WHERE  bd.Prescdt LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  "

        Dtitem = SQLDataReader_AT43("ComCenter", SQL, cmd)

        Dim tDispID, tPrdCat, tHospdrgid, tDrgID, tdfsCode, tdfsText, tPacksize, tsigCode, tsigText, tQuantity, tUnitPrice As String
        Dim tChargeAmt, tReimbPrice, tReimbAmt, tPrdSeCode, tClaimcont, tClaimCat, tMultiDisp, tSupplyFor As String
        ' Each item line has 19 fields in SELECT order.
        For i2 As Integer = 0 To Dtitem.Rows.Count - 1

            tDispID = Dtitem.Rows(i2)("DispID").ToString().Trim
            tPrdCat = Dtitem.Rows(i2)("PrdCat").ToString().Trim
            tHospdrgid = Dtitem.Rows(i2)("Hospdrgid").ToString().Trim
            tDrgID = Dtitem.Rows(i2)("DrgID").ToString().Trim
            tdfsCode = Dtitem.Rows(i2)("dfsCode").ToString().Trim
            tdfsText = Dtitem.Rows(i2)("dfsText").ToString().Trim
            tPacksize = Dtitem.Rows(i2)("Packsize").ToString().Trim
            tsigCode = Dtitem.Rows(i2)("sigCode").ToString().Trim
            tsigText = Dtitem.Rows(i2)("sigText").ToString().Trim
            tQuantity = Dtitem.Rows(i2)("Quantity").ToString().Trim
            tUnitPrice = Dtitem.Rows(i2)("UnitPrice").ToString().Trim
            tChargeAmt = Dtitem.Rows(i2)("ChargeAmt").ToString().Trim
            tReimbPrice = Dtitem.Rows(i2)("ReimbPrice").ToString().Trim
            tReimbAmt = Dtitem.Rows(i2)("ReimbAmt").ToString().Trim
            tPrdSeCode = Dtitem.Rows(i2)("PrdSeCode").ToString().Trim
            tClaimcont = Dtitem.Rows(i2)("Claimcont").ToString().Trim
            tClaimCat = Dtitem.Rows(i2)("ClaimCat").ToString().Trim
            tMultiDisp = Dtitem.Rows(i2)("MultiDisp").ToString().Trim
            tSupplyFor = Dtitem.Rows(i2)("SupplyFor").ToString().Trim


            stBillt0 = "" & "" & tDispID & "" & "|" & "" & tPrdCat & "" & "|" & "" & tHospdrgid & "" & "|" & "" & tDrgID & "" & "|" & "" & _
            tdfsCode & "" & "|" & "" & tdfsText & "" & "|" & "" & tPacksize & "" & "|" & "" & tsigCode & "" & "|" & "" & _
            tsigText & "" & "|" & "" & tQuantity & "" & "|" & "" & tUnitPrice & "" & "|" & "" & tChargeAmt & "" & "|" & "" & _
            tReimbPrice & "" & "|" & "" & tReimbAmt & "" & "|" & "" & tPrdSeCode & "" & "|" & "" & tClaimcont & "" & "|" & "" & _
            tClaimCat & "" & "|" & "" & tMultiDisp & "" & "|" & "" & tSupplyFor & ""

            StreamWriter2.WriteLine(stBillt0)
        Next

        ' Copies </DispensedItems> and then </ClaimRec>, which stops the copying.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()

            If line.StartsWith("</DispensedItems>") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("</ClaimRec>") Then
                StreamWriter2.WriteLine(line)
                Exit While
            End If

        End While


        ' The rest of the template after </ClaimRec> goes into tmpline and not into the file.
        While Not StreamReader2.EndOfStream
            tmpline = tmpline & StreamReader2.ReadLine
        End While

        StreamReader2.Close()

        StreamWriter2.Close()
        Filestream2.Close()
        Filestream.Close()
        Dim StreamReader As System.IO.StreamReader
        Filestream3 = New System.IO.FileStream("" & strFolder & "\" & "BILLDISP" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT", IO.FileMode.Open, IO.FileAccess.Read)
        StreamReader = New System.IO.StreamReader(Filestream3, System.Text.Encoding.GetEncoding(874))

        While Not StreamReader.EndOfStream
            tmpline = tmpline & StreamReader.ReadLine
        End While
        StreamReader.Close()

        ' As in ExportBillTrans, this hashes the file named in tmpfileinfo before the EndNote line
        ' is added.
        MD5Checksum = GetMD5(tmpline)

        'Export file
        Dim writer As System.IO.StreamWriter
        Dim outFile As FileInfo
        outFile = New System.IO.FileInfo("" & strFolder & "\" & "BILLDISP" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT")
        ' Appends the checksum line with no trailing newline.
        writer = outFile.AppendText
        writer.Write("<?EndNote Checksum=" & Chr(34) & MD5Checksum & Chr(34) & "?>")
        writer.Flush()
        writer.Close()


    End Sub
    'Serv

    Protected Sub ExportOPServices()
        ' Builds the OPServices file the same way, with the OPServices and OPDx sections and
        ' RecordCountOP as the count.
        Dim cmd As New SqlCommand
        Dim Filename As String
        Dim Filestream As System.IO.Stream
        Dim Filestream2 As System.IO.FileStream
        Dim Filestream3 As System.IO.FileStream
        Dim StreamReader2 As System.IO.StreamReader
        Dim MD5Checksum As String
        Dim SQL As String


        Filename = "" & strFolder & "\" & "OPServices" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT"

        tmpfileinfo = Filename

        Filestream2 = New System.IO.FileStream("" & strFolder & "\" & "OPServices" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT", IO.FileMode.Create, IO.FileAccess.Write)
        Dim StreamWriter2 As New System.IO.StreamWriter(Filestream2, System.Text.Encoding.GetEncoding(874))

        Filestream = New System.IO.FileStream("C:\IxvaRen\SSOP.txt", IO.FileMode.Open, IO.FileAccess.Read)
        StreamReader2 = New System.IO.StreamReader(Filestream, System.Text.Encoding.GetEncoding(874))

        Dim rd2 As New DataTable

        SQL = " SELECT  HospCode, HospName, GenDT, SessionID, RecordCountTran, RecordCountDis, RecordCountOP, BillTranData" & _
              " FROM     SSO_RPST_SessionID " & _
              " WHERE  BillTranData = '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "' "


        rd2 = SQLDataReader_AT43("ComCenter", SQL, cmd)

        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()
            If line.StartsWith("<?xml") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<ClaimRec") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<Header>") Then
                StreamWriter2.WriteLine(line)
            End If

            If line.StartsWith("<HCODE>") Then

                StreamWriter2.WriteLine(line)

            End If

            If line.StartsWith("<HNAME>") Then

                StreamWriter2.WriteLine(line)

            End If

            If line.StartsWith("<DATETIME>") Then
                ' DATETIME uses the picker date moved back 543 years plus a fixed T15:00:00, as in
                ' the BILLDISP file.
                StreamWriter2.WriteLine("<DATETIME>" & DateTimePicker1.Value.Date.AddYears(-543).ToString("yyyy-MM-dd") & "T15:00:00</DATETIME>")
            End If

            If line.StartsWith("<SESSNO>") Then
                StreamWriter2.WriteLine("<SESSNO>" & rd2.Rows(0)("SessionID").ToString.Trim() & "</SESSNO>")
            End If

            If line.StartsWith("<RECCOUNT>") Then
                ' The count comes from the stored RecordCountOP.
                StreamWriter2.WriteLine("<RECCOUNT>" & rd2.Rows(0)("RecordCountOP").ToString.Trim() & "</RECCOUNT>")

            End If

            If line.StartsWith("</Header>") Then

                StreamWriter2.WriteLine(line)

            End If
            ' Opening the OPServices section stops the header copy so the service lines follow it.
            If line.StartsWith("<OPServices>") Then
                StreamWriter2.WriteLine(line)
                Exit While
            End If

        End While

        '############### OPServices
        Dim DtHeader As New DataTable

        ' Selects the stored HN column, whereas the grid view shows a value cut from Invno.
        SQL = " SELECT   Invno, SvID, Class, Hcode, HN, Pid, CareAccount, TypeServ, Typeln, TypeOut, DTAppoint, SvPID, Clinic " &
                "         , BegDT, EndDT, LcCode, CodeSet, STDCode, SvCharge, Completion, SvTxCode, ClaimCat " &
                " FROM     SSO_RPST_OPServices " &
                " WHERE  BegDT LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%'  "

        DtHeader = SQLDataReader_AT43("ComCenter", SQL, cmd)

        Dim stBillt0 As String
        Dim vInvno, vSvID, vClass, vHcode, vHN, vPid, vCareAccount, vTypeServ, vTypeIn, vTypeOut, vDtAppoint As String
        Dim vSvPID, vClinic, vBegDT, vEndDT, vLcCode, vCodeSet, vSTDCode, vSvCharge, vCompletion, vSvTxCode, vClaimCat As String

        ' Each service line has 22 fields in SELECT order.
        For i2 As Integer = 0 To DtHeader.Rows.Count - 1

            vInvno = DtHeader.Rows(i2)("Invno").ToString().Trim
            vSvID = DtHeader.Rows(i2)("SvID").ToString().Trim
            vClass = DtHeader.Rows(i2)("Class").ToString().Trim
            vHcode = DtHeader.Rows(i2)("Hcode").ToString().Trim
            vHN = DtHeader.Rows(i2)("HN").ToString().Trim
            vPid = DtHeader.Rows(i2)("Pid").ToString().Trim
            vCareAccount = DtHeader.Rows(i2)("CareAccount").ToString().Trim
            vTypeServ = DtHeader.Rows(i2)("TypeServ").ToString().Trim
            vTypeIn = DtHeader.Rows(i2)("Typeln").ToString().Trim
            vTypeOut = DtHeader.Rows(i2)("TypeOut").ToString().Trim
            vDtAppoint = DtHeader.Rows(i2)("DTAppoint").ToString().Trim
            vSvPID = DtHeader.Rows(i2)("SvPID").ToString().Trim
            vClinic = DtHeader.Rows(i2)("Clinic").ToString().Trim
            vBegDT = DtHeader.Rows(i2)("BegDT").ToString().Trim
            vEndDT = DtHeader.Rows(i2)("EndDT").ToString().Trim
            vLcCode = DtHeader.Rows(i2)("LcCode").ToString().Trim
            vCodeSet = DtHeader.Rows(i2)("CodeSet").ToString().Trim
            vSTDCode = DtHeader.Rows(i2)("STDCode").ToString().Trim
            vSvCharge = DtHeader.Rows(i2)("SvCharge").ToString().Trim
            vCompletion = DtHeader.Rows(i2)("Completion").ToString().Trim
            vSvTxCode = DtHeader.Rows(i2)("SvTxCode").ToString().Trim
            vClaimCat = DtHeader.Rows(i2)("ClaimCat").ToString().Trim

            ' The field order matches the SELECT list, with BegDT and EndDT as the 14th and 15th
            ' fields.
            stBillt0 = "" & "" & vInvno & "" & "|" & "" & vSvID & "" & "|" & "" & vClass & "" & "|" & "" & vHcode & "" & "|" & "" & _
            vHN & "" & "|" & "" & vPid & "" & "|" & "" & vCareAccount & "" & "|" & "" & vTypeServ & "" & "|" & "" & vTypeIn & "" & "|" & "" & _
            vTypeOut & "" & "|" & "" & vDtAppoint & "" & "|" & "" & vSvPID & "" & "|" & "" & vClinic & "" & "|" & "" & vBegDT & "" & "|" & "" & _
            vEndDT & "" & "|" & "" & vLcCode & "" & "|" & "" & vCodeSet & "" & "|" & "" & vSTDCode & "" & "|" & "" & vSvCharge & "" & "|" & "" & _
            vCompletion & "" & "|" & "" & vSvTxCode & "" & "|" & "" & vClaimCat & ""
            StreamWriter2.WriteLine(stBillt0)
        Next
        ' Copies </OPServices> and then opens <OPDx> from the template.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()

            If line.StartsWith("</OPServices>") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("<OPDx>") Then
                StreamWriter2.WriteLine(line)
                Exit While
            End If

        End While

        '################################ ServicesDiag

        Dim Dtitem As New DataTable

        ' Diagnoses are picked through their service's BegDT. Rows with no service sharing their
        ' SvID are dropped.
        SQL = " SELECT   SSO_RPST_OPx.Class, SSO_RPST_OPx.SvID, SSO_RPST_OPx.SL, SSO_RPST_OPx.CodeSet, SSO_RPST_OPx.Code, SSO_RPST_OPx.[Desc] " &
               " FROM     SSO_RPST_OPx INNER JOIN" &
               "           SSO_RPST_OPServices ON SSO_RPST_OPx.SvID = SSO_RPST_OPServices.SvID " &
               "  WHERE  BegDT LIKE '" & Mid(Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000, 1, 4) & "-" & Mid(DateTimePicker1.Value.Date.ToString("yyyyMMdd"), 5, 2) & "%' "

        Dtitem = SQLDataReader_AT43("ComCenter", SQL, cmd)

        Dim tClass, tSvID, tSL, tCodeSet, tCode, tDesc As String
        For i2 As Integer = 0 To Dtitem.Rows.Count - 1

            tClass = Dtitem.Rows(i2)("Class").ToString().Trim
            tSvID = Dtitem.Rows(i2)("SvID").ToString().Trim
            tSL = Dtitem.Rows(i2)("SL").ToString().Trim
            ' The column is looked up as Codeset. DataRow lookup by name falls back to a
            ' case-insensitive match, so it finds CodeSet.
            tCodeSet = Dtitem.Rows(i2)("Codeset").ToString().Trim
            tCode = Dtitem.Rows(i2)("Code").ToString().Trim
            tDesc = Dtitem.Rows(i2)("Desc").ToString().Trim

            stBillt0 = "" & "" & tClass & "" & "|" & "" & tSvID & "" & "|" & "" & tSL & "" & "|" & "" & tCodeSet & "" & "|" & "" & _
            tCode & "" & "|" & "" & tDesc & ""

            StreamWriter2.WriteLine(stBillt0)
        Next

        ' Copies </OPDx> and then </ClaimRec>, which stops the copying.
        While StreamReader2.Peek >= 0
            Dim line As String
            line = StreamReader2.ReadLine()

            If line.StartsWith("</OPDx>") Then
                StreamWriter2.WriteLine(line)
            End If
            If line.StartsWith("</ClaimRec>") Then
                StreamWriter2.WriteLine(line)
                Exit While
            End If

        End While


        ' Template text after </ClaimRec> is gathered into tmpline only.
        While Not StreamReader2.EndOfStream
            tmpline = tmpline & StreamReader2.ReadLine
        End While

        StreamReader2.Close()

        StreamWriter2.Close()
        Filestream2.Close()
        Filestream.Close()
        Dim StreamReader As System.IO.StreamReader
        Filestream3 = New System.IO.FileStream("" & strFolder & "\" & "OPServices" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT", IO.FileMode.Open, IO.FileAccess.Read)
        StreamReader = New System.IO.StreamReader(Filestream3, System.Text.Encoding.GetEncoding(874))

        While Not StreamReader.EndOfStream
            tmpline = tmpline & StreamReader.ReadLine
        End While
        StreamReader.Close()

        ' Hashes the OPServices file through tmpfileinfo before the checksum line is added.
        MD5Checksum = GetMD5(tmpline)

        'Export file
        Dim writer As System.IO.StreamWriter
        Dim outFile As FileInfo
        outFile = New System.IO.FileInfo("" & strFolder & "\" & "OPServices" & Val(DateTimePicker1.Value.Date.ToString("yyyyMMdd")) - 5430000 & ".TXT")
        ' The checksum line is appended with no newline after it.
        writer = outFile.AppendText
        writer.Write("<?EndNote Checksum=" & Chr(34) & MD5Checksum & Chr(34) & "?>")
        writer.Flush()
        writer.Close()

    End Sub
    ''' <summary>
    ''' Does nothing on load, so the grids stay empty until Button2 is clicked.
    ''' </summary>
    Private Sub Frm_MssqlTOtxt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
