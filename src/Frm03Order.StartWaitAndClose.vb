' Four button handlers each append one zero-priced row to OrderT, stamped with the shift date,
' service person, table and current time. Each handler then refreshes the grid through
' FillGridOrderLeo and calls CloseStartWait. The handlers differ only in the pair of caption keys
' used for the row text and in makeby, which is F for K3W and K3S and B for BarW and BarS. Each
' row carries its text twice: sellTxt is built with idLang forced to "th", and sellTxt2 with the
' language that was active on entry. Closing the form restarts Timer2 on Frm02SelectTable when
' Addi is True.
Imports System.Data.SqlClient
Imports System.Data.SQLite

Imports System.IO.Ports
Imports System.Net.Mime.MediaTypeNames

Imports LarcomAndYoung.Windows.Forms
Imports System.Drawing.Printing
Imports QuataVel.ModOpenDB
Imports QuataVel.SearchUser
Imports System.Text.Encoding


Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

    Private Sub K3W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K3W.Click
        ' Kept so the shared idLang can be put back after the temporary switch to "th"; without it
        ' idLang would stay "th" after the click.
        Dim idLangSp As String = idLang ' to come back

        ' Called first so that Schichtw is current when it is copied into SellDatum further down.
        GetSchichtw()
        orderChange = True
        ' AnzOrder is raised before it is used, so the new row's OrIdNr is one above the previous
        ' count; with AnzOrder at 4, the row gets OrIdNr 5.
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor
        ' Every change of idLang is followed by FillLangu before GetCaption is used, so sellTxt is
        ' built from the "th" captions and sellTxt2 from the language on entry.
        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "01Wait") & "/" & GetCaption(idLang, "s3")
        idLang = idLangSp
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "01Wait") & "/" & GetCaption(idLang, "s3")

        ' All four handlers write the same sellNR 100001 and zero amounts; only the caption keys
        ' and makeby vary.
        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "F"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0

        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0
        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        ' Wait is set before the row is added and the grid refilled, so FillGridOrderLeo and
        ' CloseStartWait already see it as True.
        Wait = True

        ' NewRow only creates a detached row with the table's schema; the row joins OrderT here,
        ' after every field is filled.
        OrderT.Rows.Add(OrderR)
        FillGridOrderLeo()
        CloseStartWait()
    End Sub

    ''' <summary>
    ''' Same sequence as K3W, except that the first caption key is "t" instead of "01Wait".
    ''' </summary>
    Private Sub K3S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K3S.Click
        Dim idLangSp As String = idLang ' to come back

        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "t") & "/" & GetCaption(idLang, "s3")
        idLang = idLangSp
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "t") & "/" & GetCaption(idLang, "s3")

        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "F"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0

        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0
        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)
        FillGridOrderLeo()
        CloseStartWait()
    End Sub

    ''' <summary>
    ''' Same as K3W, except that makeby is "B" and the second caption key is "PRD" instead of "s3".
    ''' </summary>
    Private Sub BarW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarW.Click
        Dim idLangSp As String = idLang ' to come back

        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "01Wait") & "/" & GetCaption(idLang, "PRD")
        idLang = idLangSp
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "01Wait") & "/" & GetCaption(idLang, "PRD")

        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "B"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0

        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0
        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        Wait = True

        OrderT.Rows.Add(OrderR)
        FillGridOrderLeo()
        CloseStartWait()
    End Sub

    ''' <summary>
    ''' Combines the "t" key of K3S with the "PRD" key and the "B" makeby of BarW.
    ''' </summary>
    Private Sub BarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarS.Click
        Dim idLangSp As String = idLang ' to come back

        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "t") & "/" & GetCaption(idLang, "PRD")
        idLang = idLangSp
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "t") & "/" & GetCaption(idLang, "PRD")

        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "B"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0

        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0
        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)
        FillGridOrderLeo()
        CloseStartWait()
    End Sub

    Private Sub Frm03Order_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 on Frm02SelectTable is restarted only when Addi is True; otherwise closing this
        ' form leaves that timer untouched.
        If Addi = True Then Frm02SelectTable.Timer2.Start()
    End Sub

End Class
