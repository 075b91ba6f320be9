' On load, the form runs a language-file routine, applies translated text, runs the permission
' check, then builds a fixed sequence of charts and the lead view. SetLanguage reads a per-form
' text file line by line, splits each line on commas, and routes it by its trimmed first field to
' a helper for labels, radios, combos, the form, tool strips or one of two grid views. MSG lines
' instead fill form-level message fields, picked by the second field.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Printing
Imports System.IO


Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    Private Sub Frm_showanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Localization and the permission check both run before any chart or lead data is
        ' generated.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        CleckPermission()
        GenChartQstatus()
        GenChartQSale()
        GenChartQStcode()
        GenChartCallstcode()
        GenChartCallsector()
        GenChartCallmedia()
        GenChartCallyear()

        GenChartArsector()
        GenChartArsale()
        GenCurrsale()
        GenLead()
    End Sub

    Public Sub SetLanguage()
        ' The path uses the form's Name, so renaming the form changes which file is read.
        Dim lngFileSource As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' With no file, nothing is read, the controls keep their designer text, and no error is
        ' raised.
        If Not System.IO.File.Exists(lngFileSource) Then
        Else
            Using objReader As StreamReader = System.IO.File.OpenText(lngFileSource)
                Dim Lnginputs As String
                Dim LngTyp As String
                Dim lngText() As String
                Lnginputs = objReader.ReadLine
                Do Until Lnginputs Is Nothing
                    ' A comma inside a field splits it in two and shifts every later field.
                    lngText = Split(Lnginputs, ",")
                    LngTyp = Trim(lngText(0))
                    If LngTyp = "LAB" Or
                    LngTyp = "BTN" Or
                    LngTyp = "CKB" Or
                    LngTyp = "TOT" Or
                    LngTyp = "GRB" Or
                    LngTyp = "TAB" Then
                        Call ShowLangText(Me, TabControl, ToolTip, lngText)
                    End If
                    If LngTyp = "RBT" Then
                        Call ShowLangRadio(Me, TabControl, lngText)
                    End If
                    If LngTyp = "CMB" Then
                        Call ShowLangCombo(Me, TabControl, lngText)
                    End If
                    If LngTyp = "FRM" Then
                        Call ShowLangForm(Me, lngText)
                    End If
                    If LngTyp = "TST" Or LngTyp = "TSP" Then
                        Call ShowLangToolStrip(Me, lngText)
                    End If
                    If LngTyp = "MSG" Then
                        ' MSG lines need a second field, because reading lngText(1) on a one-field
                        ' line throws. Each code is tested separately, so an unknown code is
                        ' ignored and a repeated code overwrites the earlier value.
                        If lngText(1) = "ADD" Then
                            mAddMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "EDT" Then
                            mEditMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "DEL" Then
                            mDeleteMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "WAN" Then
                            mWarningMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "DUP" Then
                            mDupMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "BID" Then
                            mBid = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "PEN" Then
                            mPending = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "APP" Then
                            mApproval = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "NAP" Then
                            mNotapproval = ShowLangMSG(lngText(1), lngText)
                        End If
                        If lngText(1) = "UNS" Then
                            mUnspecified = ShowLangMSG(lngText(1), lngText)
                        End If
                    End If
                    ' The type must match exactly, so GRDL lines never reach the GRD branch and
                    ' only ever target GridViewLead.
                    If LngTyp = "GRD" Then
                        Call ShowLangGrid(Me, GridView, lngText)
                    End If
                    If LngTyp = "GRDL" Then
                        Call ShowLangGrid(Me, GridViewLead, lngText)
                    End If
                    Lnginputs = objReader.ReadLine

                    ' Trim of Nothing gives an empty string, so both end of file and the first
                    ' blank line stop reading. Any lines after a blank line are never applied.
                    If Trim(Lnginputs).Length = 0 Then Exit Do
                Loop
                objReader.Close()
            End Using
        End If

    End Sub


End Class
