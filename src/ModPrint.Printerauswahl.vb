' Picks a printer and page settings for the print job named by the shared PRwas value, then either
' does nothing, shows the Frm20Print form, or prints. Each branch reads one fixed row of PrinterT
' and copies its Port, dbpass, Cutpaper, PriLayout and MenuNo columns into module-wide fields
' (PrinterR, PrWeite, CutPaper, PrLayout, PrLangu). The branch then builds a PrintDocument,
' attaches that job's PrintPage handler and hands the document to ppdld and psdlg. The handlers
' are the only code that turns the document into output, and they rely on the layout fields set
' here, so the fields must be filled before Print is called. The callers must set PRwas and PrTxt
' before calling.
Imports System.Drawing.Printing

Partial Module ModPrint

    ''' <summary>
    ''' The selector PRwas chooses the row, for example PRD uses row 0, PRK row 1, PRTK row 2, FRUE
    ''' row 3, PRLady, PRI and BWK row 4, PRDay, PrintDayEK and PrVKB row 5, repPRI and PRIafterPay
    ''' row 7, Pet row 8 and PRO row 9. If PRwas matches none of these values, nothing happens.
    ''' PrinterT must hold a row at the chosen index, or Rows(n) throws. The PRO branch uses index
    ''' 9, so that branch needs at least ten rows.
    ''' </summary>
    Public Sub Printerauswahl()
        ' Arbeitspapier job: uses printer row 0 and PRD_Printpage; the steps below repeat in the
        ' later branches with other rows and handlers.
        If PRwas = "PRD" Then                   'Arbeitspapier Druckern
            Dim PrDokImg As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(0)
            ' The Port column may hold a real printer name or one of two marker values, "not
            ' print" or "SCREEN". The marker is read back from PrinterName in the checks below.
            PrDokImg.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            ' The dbpass column is used as the paper width PrWeite. Only its comparison against 70
            ' and 100 further down matters here.
            PrWeite = PrinterR.Item("dbpass")
            ' CBool throws an InvalidCastException if the Cutpaper cell holds DBNull or text that
            ' does not convert to Boolean.
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            ' The caller must set PrTxt before this call. It becomes the job name for every
            ' branch.
            PrDokImg.DocumentName = PrTxt
            ' The handler is attached before the name check here, so it is already in place on
            ' both the SCREEN path and the printer path.
            AddHandler PrDokImg.PrintPage, AddressOf PRD_Printpage
            ' ppdld.Document is set before the marker checks, so ppdld already holds this document
            ' when the Frm20Print form opens.
            ppdld.Document = PrDokImg
            ' On "not print" the sub returns at once. Nothing is shown or printed, but the shared
            ' fields above keep the values read from the row.
            If PrDokImg.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrDokImg.PrinterSettings.PrinterName = "SCREEN" Then
                ' On SCREEN a new Frm20Print is shown modally and disposed once it closes. Print
                ' is not called on this path.
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    ' psdlg gets the document's printer settings and default page settings. The
                    ' margins are then zeroed on the page settings it now holds.
                    .PrinterSettings = PrDokImg.PrinterSettings
                    .PageSettings = PrDokImg.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                ' The width picks one of three size sets. 70 and 100 themselves fall into the
                ' middle case. Example: PrWeite 58 gives x10=8, x12=10 and Txtlaenge35=28. A width
                ' of 80 gives 10, 12 and 35. A width of 112 gives 12, 14 and 55.
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    ' The three Txtlaenge values are set only in the PRD and PRK branches. Other
                    ' jobs leave whatever an earlier call stored.
                    Txtlaenge35 = 28
                    Txtlaenge30 = 25
                    Txtlaenge25 = 23

                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    Txtlaenge35 = 55
                    Txtlaenge30 = 50
                    Txtlaenge25 = 45
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    Txtlaenge35 = 35
                    Txtlaenge30 = 30
                    Txtlaenge25 = 25
                End If
                ' Print drives PRD_Printpage, which reads the size values set just above.
                PrDokImg.Print()
            End If
            ' Dispose is reached after the SCREEN form closes or after Print returns.
            PrDokImg.Dispose()

        ElseIf PRwas = "PRK" Then               'Kassenausdruck
            Dim PrKass As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(1)
            PrKass.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrKass.DocumentName = PrTxt
            AddHandler PrKass.PrintPage, AddressOf PRK_Printpage
            ppdld.Document = PrKass
            If PrKass.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrKass.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrKass.PrinterSettings
                    .PageSettings = PrKass.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                ' The thresholds and values are the same as in the PRD branch, for example PrWeite
                ' 100 gives x10=10 and Txtlaenge30=30.
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    Txtlaenge35 = 28
                    Txtlaenge30 = 25
                    Txtlaenge25 = 23

                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    Txtlaenge35 = 55
                    Txtlaenge30 = 50
                    Txtlaenge25 = 45
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    Txtlaenge35 = 35
                    Txtlaenge30 = 30
                    Txtlaenge25 = 25
                End If
                PrKass.Print()
            End If
            PrKass.Dispose()

        ElseIf PRwas = "PRTK" Then               'Tageskassenausdruck
            Dim PrTKass As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(2)
            PrTKass.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrTKass.DocumentName = PrTxt
            AddHandler PrTKass.PrintPage, AddressOf PRTK_Printpage
            ppdld.Document = PrTKass
            If PrTKass.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrTKass.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrTKass.PrinterSettings
                    .PageSettings = PrTKass.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                ' Only x10 and x12 are set here. x8 and the Txtlaenge values keep the values from
                ' an earlier call.
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10

                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                End If
                PrTKass.Print()
            End If
            PrTKass.Dispose()

        ElseIf PRwas = "FRUE" Then               'Monatsumsatz ausdrucken
            Dim Prumsa As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(3)
            Prumsa.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            Prumsa.DocumentName = PrTxt
            AddHandler Prumsa.PrintPage, AddressOf FRUE_Printpage
            ppdld.Document = Prumsa
            If Prumsa.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf Prumsa.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = Prumsa.PrinterSettings
                    .PageSettings = Prumsa.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                End If
                Prumsa.Print()
            End If
            Prumsa.Dispose()

        ElseIf PRwas = "PRO" Then              'Bestellbonn
            Dim OrderView As New DataView(OrderT)
            ' The filter is applied through a DataView, so OrderT itself is not changed. Rows with
            ' sellNr 100001 or higher are not counted.
            OrderView.RowFilter = "sellNr < 100001"
            ' Example: with only rows at sellNr 100005 and DelPrint False, the empty Then part
            ' runs, and no document is built and nothing is printed. If DelPrint is True, printing
            ' goes ahead even with a count of 0.
            If OrderView.Count = 0 And DelPrint = False Then
            Else
                ' DelPrint is cleared before printing, so one forced print needs DelPrint set to
                ' True again for the next one.
                DelPrint = False
                Dim BestBonn As New System.Drawing.Printing.PrintDocument
                ' This is the highest row index used in the method.
                PrinterR = PrinterT.Rows(9)
                BestBonn.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
                PrWeite = PrinterR.Item("dbpass")
                CutPaper = CBool(PrinterR.Item("Cutpaper"))
                PrLayout = PrinterR.Item("PriLayout").ToString
                PrLangu = PrinterR.Item("MenuNo")
                BestBonn.DocumentName = PrTxt
                AddHandler BestBonn.PrintPage, AddressOf PRO_Printpage

                ppdld.Document = BestBonn
                If BestBonn.PrinterSettings.PrinterName = "not print" Then
                    Exit Sub
                ElseIf BestBonn.PrinterSettings.PrinterName = "SCREEN" Then
                    PrintForm = New Frm20Print
                    PrintForm.ShowDialog()
                    PrintForm.Dispose()
                Else 'Papierbreite einstellen 
                    With psdlg
                        .PrinterSettings = BestBonn.PrinterSettings
                        .PageSettings = BestBonn.DefaultPageSettings
                        .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                    End With
                    ' From here on, most branches also set x8: 6 below 70 mm and 8 otherwise.
                    If PrWeite < 70 Then        'Weite kleiner 70 mm
                        x10 = 8
                        x12 = 10
                        x8 = 6
                    ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                        x10 = 12
                        x12 = 14
                        x8 = 8
                    Else                         'zwischen 70 und 100 mm Weite
                        x10 = 10
                        x12 = 12
                        x8 = 8
                    End If
                    BestBonn.Print()
                End If
                BestBonn.Dispose()
            End If
        ElseIf PRwas = "PRLady" Then               'Arbeitspapier Lady Visit
            Dim PrEKB As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(4)
            PrEKB.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrEKB.DocumentName = PrTxt
            AddHandler PrEKB.PrintPage, AddressOf PRLady_PrintpagePaper
            ppdld.Document = PrEKB
            If PrEKB.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrEKB.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrEKB.PrinterSettings
                    .PageSettings = PrEKB.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    x8 = 6
                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    x8 = 8
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    x8 = 8
                End If
                PrEKB.Print()
            End If
            PrEKB.Dispose()

        ElseIf PRwas = "PRI" Then          'KKR  Rechnung
            Dim PrKKr As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(4)
            PrKKr.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrKKr.DocumentName = PrTxt
            AddHandler PrKKr.PrintPage, AddressOf PRI_PrintpagePaper
            ppdld.Document = PrKKr
            If PrKKr.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrKKr.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else  'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrKKr.PrinterSettings
                    .PageSettings = PrKKr.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    x8 = 6

                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    x8 = 8
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    x8 = 8
                End If
                PrKKr.Print()
            End If
            PrKKr.Dispose()


        ElseIf PRwas = "repPRI" Then          'KKR Rechnung
            PRwas = "PRI"
            Dim PrKKr As New System.Drawing.Printing.PrintDocument
            ' Row 7 sets its own printer, width, cut and layout values, so the reprint can differ
            ' from the PRI branch only through this row.
            PrinterR = PrinterT.Rows(7)
            PrKKr.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrKKr.DocumentName = PrTxt
            AddHandler PrKKr.PrintPage, AddressOf PRI_PrintpagePaper
            ppdld.Document = PrKKr
            If PrKKr.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrKKr.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else  'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrKKr.PrinterSettings
                    .PageSettings = PrKKr.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    x8 = 6

                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    x8 = 8
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    x8 = 8
                End If
                PrKKr.Print()
            End If
            PrKKr.Dispose()

        ElseIf PRwas = "PRIafterPay" Then          'KKR  Rechnung
            PRwas = "PRI"
            Dim PrKKr As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(7)
            PrKKr.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrKKr.DocumentName = PrTxt
            AddHandler PrKKr.PrintPage, AddressOf PRI_PrintpagePaper
            ppdld.Document = PrKKr
            If PrKKr.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrKKr.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else  'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrKKr.PrinterSettings
                    .PageSettings = PrKKr.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)

                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    x8 = 6

                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    x8 = 8
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    x8 = 8
                End If
                PrKKr.Print()
            End If
            PrKKr.Dispose()

        ElseIf PRwas = "PRDay" Then               'Tagesbonn 94 Tagesbon Liste
            Dim PrDay As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(5)
            PrDay.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrDay.DocumentName = PrTxt

            ppdld.Document = PrDay
            If PrDay.PrinterSettings.PrinterName = "not print" Then
                ' CancelPro is set to True so the calling code can tell that the job did not run.
                ' This branch is the only place in the method that sets it.
                CancelPro = True
                ' The message text comes from the GetCaption lookup for idLang, with the marker
                ' value appended. FrmXmessage then shows it in red with the caption "b017" on its
                ' button.
                Msg = GetCaption(idLang, "PrSeting") & " = >not Print<"
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                ' Msg and MsgOK are cleared after the dialog closes, so a later message does not
                ' reuse this text.
                Msg = ""
                MsgOK = ""
            Else
                ' The SCREEN check is nested inside the Else, so this branch always ends with
                ' Dispose. It has no Exit Sub.
                If PrDay.PrinterSettings.PrinterName = "SCREEN" Then
                    PrintForm = New Frm20Print
                    PrintForm.ShowDialog()
                    PrintForm.Dispose()
                Else  'Papierbreite einstellen 
                    With psdlg
                        .PrinterSettings = PrDay.PrinterSettings
                        .PageSettings = PrDay.DefaultPageSettings
                        .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                    End With
                    If PrWeite < 70 Then        'Weite kleiner 70 mm
                        x10 = 8
                        x12 = 10
                        x8 = 6
                    ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                        x10 = 12
                        x12 = 14
                        x8 = 8
                    Else                         'zwischen 70 und 100 mm Weite
                        x10 = 10
                        x12 = 12
                        x8 = 8
                    End If
                    ' Here the handler is attached only on the printer path, just before Print.
                    ' The SCREEN path opens Frm20Print with a document that has no handler from
                    ' this method.
                    AddHandler PrDay.PrintPage, AddressOf PRDay_PrintpagePaper
                    PrDay.Print()
                End If
                PrDay.Dispose()
            End If
        ElseIf PRwas = "PrintDayEK" Then   'Tagesbonn Einkassieren
            Dim PrDayEK As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(5)
            PrDayEK.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrDayEK.DocumentName = PrTxt
            ppdld.Document = PrDayEK
            If PrDayEK.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf PrDayEK.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrDayEK.PrinterSettings
                    .PageSettings = PrDayEK.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                ' Only x10 and x12 are set here, as in the PRTK, FRUE and Pet branches.
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                End If
                AddHandler PrDayEK.PrintPage, AddressOf PrintDayEK_PrintpagePaper
                PrDayEK.Print()
            End If
            PrDayEK.Dispose()

        ElseIf PRwas = "PrVKB" Then   'VKB Lieferbon
            Dim PrVKB As New System.Drawing.Printing.PrintDocument

            PrinterR = PrinterT.Rows(5)
            PrVKB.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrVKB.DocumentName = PrTxt
            ppdld.Document = PrVKB
            ' A "not print" name skips printing. Any other name except SCREEN is used as a printer
            ' name.
            If PrVKB.PrinterSettings.PrinterName = "not print" Then
            ElseIf PrVKB.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else   'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = PrVKB.PrinterSettings
                    .PageSettings = PrVKB.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    x8 = 6
                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    x8 = 8
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    x8 = 8
                End If
                ' The handler is attached only on the printer path, as in PRDay and PrintDayEK.
                AddHandler PrVKB.PrintPage, AddressOf PrVKB_PrintpagePaper
                PrVKB.Print()
            End If
            PrVKB.Dispose()

        ElseIf PRwas = "Pet" Then                'Personaleinsatz ausdrucken
            Dim Pricollie As New System.Drawing.Printing.PrintDocument
            PrinterR = PrinterT.Rows(8)
            Pricollie.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            Pricollie.DocumentName = PrTxt
            AddHandler Pricollie.PrintPage, AddressOf Pet_Printpage
            ppdld.Document = Pricollie
            If Pricollie.PrinterSettings.PrinterName = "not print" Then
                Exit Sub
            ElseIf Pricollie.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else 'Papierbreite einstellen 
                With psdlg
                    .PrinterSettings = Pricollie.PrinterSettings
                    .PageSettings = Pricollie.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                End If
                Pricollie.Print()
            End If
            Pricollie.Dispose()

        ElseIf PRwas = "BWK" Then  'Banquett Account
            Dim PrDokImg As New System.Drawing.Printing.PrintDocument

            PrinterR = PrinterT.Rows(4)
            PrDokImg.PrinterSettings.PrinterName = PrinterR.Item("Port").ToString
            PrWeite = PrinterR.Item("dbpass")
            CutPaper = CBool(PrinterR.Item("Cutpaper"))
            PrLayout = PrinterR.Item("PriLayout").ToString
            PrLangu = PrinterR.Item("MenuNo")
            PrDokImg.DocumentName = PrTxt
            ' "not print" skips printing, SCREEN diverts, and any other name goes to
            ' Print.
            If PrDokImg.PrinterSettings.PrinterName = "not print" Then
            ElseIf PrDokImg.PrinterSettings.PrinterName = "SCREEN" Then
                PrintForm = New Frm20Print
                PrintForm.ShowDialog()
                PrintForm.Dispose()
            Else
                ' Both the handler and ppdld.Document are set only on the printer path. With
                ' SCREEN, ppdld keeps whatever document an earlier call gave it.
                AddHandler PrDokImg.PrintPage, AddressOf BWK_PrintpagePaper
                ppdld.Document = PrDokImg
                With psdlg
                    .PrinterSettings = PrDokImg.PrinterSettings
                    .PageSettings = PrDokImg.DefaultPageSettings
                    .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
                End With
                If PrWeite < 70 Then        'Weite kleiner 70 mm
                    x10 = 8
                    x12 = 10
                    x8 = 6
                ElseIf PrWeite > 100 Then      'Weite grösser als 100 mm
                    x10 = 12
                    x12 = 14
                    x8 = 8
                Else                         'zwischen 70 und 100 mm Weite
                    x10 = 10
                    x12 = 12
                    x8 = 8
                End If
                PrDokImg.Print()
            End If
            ' Dispose runs on all three paths here, including the empty "not print" case.
            PrDokImg.Dispose()

        End If
    End Sub

End Module
