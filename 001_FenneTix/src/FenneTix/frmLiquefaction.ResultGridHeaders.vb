' Fills in the two fixed header rows of the liquefaction form's result grids and sets matching
' captions on a movements grid and a comparison chart. For dgCRR, dgPost and dgDrySand, a loop
' first centres every column and copies each row-0 caption into row 1. Named cells are then
' overwritten so that row 0 holds a group caption and row 1 holds a sub-caption or unit. The texts
' depend on which test-type radio button is checked and on modGlobals.Units. Several neighbouring
' columns are given the same row-0 text so that they can merge once merging is limited to fixed
' cells.
Imports System.Math
Imports System.Drawing.Printing
Imports JaldetiaTools


Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Private Sub FormatResultGridHeaders()

        ' The reset runs before error trapping is turned on, so an error raised inside it is not
        ' suppressed by the handler below.
        ResetGridProperties()                    ' Reset grid properties

        ' From here on, any failing statement is skipped silently, for example a column key or
        ' toolbar index that does not exist, which can leave headers only partly written.
        On Error Resume Next

        'Variable Declarations

        Dim col As Integer         ' Current grid column index


        'Grid Properties
        With dgCRR
            For col = 0 To .Cols.Count - 1
                .Cols(col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Cols(col).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

                ' Gives every column a row-1 caption by default, so a column that is not
                ' overwritten below shows the same text in both rows.
                .Rows(1).Item(col) = .Rows(0).Item(col)
                ' Columns 13 to 22 take their row-1 text from toolbar items 0 to 9. For example,
                ' column 15 maps to item 2.
                If col >= 13 And col <= 22 Then .Rows(1).Item(col) = tlbCRR.Items.Item(col - 13).Text
                ' Columns 24 to 33 reuse the same ten toolbar items. For example, column 24 maps
                ' to item 0 and column 33 to item 9.
                If col >= 24 And col <= 33 Then .Rows(1).Item(col) = tlbCRR.Items.Item(col - 24).Text
            Next

            ' Both header rows of the Test ID column show cell (0,0) of the field-test grid.
            .Rows(0).Item("Test ID") = dgFieldTest.GetData(0, 0)

            .Rows(1).Item("Test ID") = dgFieldTest.GetData(0, 0)
            .Rows(1).Height = 30
            .Rows(1).Item("Sleeve Area") = "cm²"
            .Rows(1).Item("Cyl. Perimeter") = "cm"
            .Rows(1).Item("Mem. Thickness") = "(mm)"
            .Rows(1).Item("Pore Water End") = "(kPa)"

            ' If none of the three test types is checked, the blows columns keep their copied
            ' captions, except for Final and PP in row 1.
            If rbSPT.Checked = True Then
                .Rows(0).Item("Blows/30cm (core)") = "Blows / 30cm"
                .Rows(0).Item("Blows/30cm (err)") = "Blows / 30cm"
                .Rows(0).Item("Blows/30cm (pp)") = "PP"

                .Rows(0).Item("Blows/30cm (final)") = "Blows / 30cm"
                .Rows(0).Item("Blows/30cm") = "Blows / 30cm"

                .Rows(1).Item("Blows/30cm (core)") = "(+1.25m/0)"
                .Rows(1).Item("Blows/30cm (err)") = "(+)"

            ElseIf rbBPT.Checked = True Then
                .Rows(0).Item("Blows/30cm (core)") = "(m bls)"
                .Rows(0).Item("Blows/30cm (err)") = "(m bls)"
                .Rows(0).Item("Blows/30cm") = "(m bls)"

                .Rows(0).Item("Blows/30cm (final)") = "(m bls)"
                .Rows(0).Item("Blows/30cm (pp)") = "PP"

                .Rows(1).Item("Blows/30cm (core)") = "(p/RA)"
                .Rows(1).Item("Blows/30cm (err)") = "(-)"

            ElseIf rbVs.Checked = True Then

                ' The unit inside the Vs caption is ft for English units and m otherwise.
                .Rows(0).Item("Blows/30cm (core)") = "Vs (x " & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "ft", "m") & ")"
                ' The same row-0 caption goes to three columns so they can merge into one group
                ' header under the FixedOnly setting below.
                .Rows(0).Item("Blows/30cm (err)") = .Rows(0).Item("Blows/30cm (core)")
                .Rows(0).Item("Blows/30cm") = .Rows(0).Item("Blows/30cm (core)")

                .Rows(0).Item("Blows/30cm (final)") = "Final"
                .Rows(0).Item("Blows/30cm (pp)") = "PP"
                .Rows(1).Item("Blows/30cm (core)") = "Diskh (-)"
                .Rows(1).Item("Blows/30cm (err)") = "Err (-)"

            End If
            ' The velocity unit fits the Vs test type only.
            If rbVs.Checked Then .Rows(1).Item("Blows/30cm") = "(m/s)"

            ' These two row-1 captions are set for every test type, after the branch.
            .Rows(1).Item("Blows/30cm (final)") = "Final"
            .Rows(1).Item("Blows/30cm (pp)") = "PP"

            ' Merging is allowed only in fixed cells, and only row 0 is enabled, so equal adjacent
            ' captions join only in the top header row.
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly

            .Rows(0).AllowMerging = True

        End With

        With dgPost
            For col = 0 To .Cols.Count - 1
                .Cols(col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Cols(col).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

                .Rows(1).Item(col) = .Rows(0).Item(col)
            Next

            ' The sample diameter text is 20.9cm for English units and 6.6cm otherwise. Both rows
            ' get identical text, and row 1 is also allowed to merge further down.
            .Rows(0).Item("Vol.Strain 1D Fine (Feng)") = "Control 1D ɛv (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(1).Item("Vol.Strain 1D Fine (Feng)") = "Control 1D ɛv (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"

            .Rows(0).Item("Vol.Strain 1D Fine (Vrig)") = "Control 1D ɛv ccv LL (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(1).Item("Vol.Strain 1D Fine (Vrig)") = "Control 1D ɛv ccv LL (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"

            .Rows(0).Item("Vol.Strain 1D Sand (Vrig)") = "GCC PV 1D ɛv (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(1).Item("Vol.Strain 1D Sand (Vrig)") = "GCC PV 1D ɛv (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"

            .Rows(0).Item("Test ID") = dgFieldTest.GetData(0, 0)
            .Rows(1).Item("Test ID") = dgFieldTest.GetData(0, 0)

            ' The Vol.Change header also shows the field-test ID, the same text as the Test ID
            ' column.
            .Rows(0).Item("Vol.Change") = dgFieldTest.GetData(0, 0)
            .Rows(1).Item("Vol.Change") = dgFieldTest.GetData(0, 0)

            .Rows(1).Item("Liquefaction Resistance") = "Dr %"
            .Rows(1).Item("FC (Epsilon BT)") = "Ndm"
            .Rows(1).Item("CRR(f1b)") = "qcI (f1b)"

            ' Three columns share this Field CRR caption so they merge under one group heading,
            ' while row 1 tells them apart.
            .Rows(0).Item("CRR(f1b)") = "Field CRR " & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "(Imperial)", "(Metric)")
            .Rows(0).Item("StressRatio (rav/4)") = .Rows(0).Item("CRR(f1b)")
            .Rows(0).Item("Control_ccv_Ndm") = .Rows(0).Item("CRR(f1b)")

            ' This caption is shared by three columns, whose row-1 texts (LL), (rav/15) and (LL
            ' ccv) tell them apart.
            .Rows(0).Item("Control / LL") = "Control Vol. Change (ccv) (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample, ccv)"
            .Rows(0).Item("Volumetric Strain (rav/15)") = .Rows(0).Item("Control / LL")
            .Rows(0).Item("Control_LL") = .Rows(0).Item("Control / LL")

            .Rows(1).Item("StressRatio (rav/4)") = "(rav/4)"
            .Rows(1).Item("Control_ccv_Ndm") = "(ccv)"
            .Rows(1).Item("Control / LL") = "(LL)"
            .Rows(1).Item("Volumetric Strain (rav/15)") = "(rav/15)"
            .Rows(1).Item("Control_LL") = "(LL ccv)"

            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
            .Rows(0).AllowMerging = True
            .Rows(1).AllowMerging = True

            ' Row 1 is made twice as tall as row 0 for its longer sub-captions.
            .Rows(0).Height = 15
            .Rows(1).Height = 30
        End With

        ' No alignment or copy loop runs for this grid. Only four named columns get their row-0
        ' text copied into row 1.
        With dgKsigma
            .Rows(0).Item("Test ID") = dgFieldTest.GetData(0, 0)

            .Rows(1).Item("Test ID") = dgFieldTest.GetData(0, 0)
            .Rows(1).Item("Pressure") = .Rows(0).Item("Pressure")
            .Rows(1).Item("Stress Corretion Factor") = .Rows(0).Item("Stress Corretion Factor")
            .Rows(1).Item("q (ksig)") = .Rows(0).Item("q (ksig)")
            .Rows(1).Item("Percent Capillarity") = .Rows(0).Item("Percent Capillarity")
        End With

        ' The pressure unit in the movements header and the chart axis title is psi for English
        ' units and kPa otherwise.
        If modGlobals.Units = modGlobals.UnitSystem.English Then
            dgMovements.SetData(0, "Mgw", "Mg/w (psi)")
            chCompare.ChartArea.AxisX.Text = "Breasley and Mitchell (1988): Contour Maps Correction Factor (mg/w,psi ksf)"

        Else
            dgMovements.SetData(0, "Mgw", "Mg/w (kPa)")
            chCompare.ChartArea.AxisX.Text = "Breasley and Mitchell (1988): Contour Maps Correction Factor (mg/w,kPa)"

        End If

        With dgDrySand
            ' The extra row height gives room for the long diameter captions written below.
            .Rows(0).Height = 45
            For col = 0 To .Cols.Count - 1
                .Cols(col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Cols(col).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

                ' Row 1 is copied before row 0 is rewritten, so row 1 keeps the original captions
                ' here, unlike dgPost where both rows get the new text.
                .Rows(1).Item(col) = .Rows(0).Item(col)
            Next

            .Rows(0).Item("Vol.Strain 1D Fine (Feng)") = "Control 1D ɛv (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(0).Item("Vol.Strain 1D Fine (Vrig)") = "Control 1D ɛv ccv LL (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(0).Item("Vol.Strain 1D Sand (Vrig)") = "GCC PV 1D ɛv (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(0).Item("Control_LL_ccv_") = "Control LL (ccv) (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            .Rows(0).Item("Control / Dr") = "Control Dr (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.9cm", "6.6cm") & " dia sample)"
            ' These two columns use different diameter texts: 20.3cm/7.1cm here and 20.3cm/6.35cm
            ' on the next line.
            .Rows(0).Item("Control_Dr_ccv_") = "Control Dr (ccv) (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.3cm", "7.1cm") & " dia sample)"
            .Rows(0).Item("Control_Dr_LL") = "Control Dr LL (ccv) (%) (" & IIf(modGlobals.Units = modGlobals.UnitSystem.English, "20.3cm", "6.35cm") & " dia sample)"
            .Rows(0).Item("Test ID") = dgFieldTest.GetData(0, 0)

        End With

    End Sub

End Class

End Namespace
