' The page builds an ordered list of doctors for an emergency call schedule for one department and
' date, then saves it together with a repeat-days count. Between postbacks the list lives only in
' the rptDoctor repeater: AddDoctor and the DeleteRow handler read its current items into a new
' DataTable and rebind, and btnShow_Click replaces it with a stored schedule. hidEdit is "Y" only
' while a loaded schedule with rows is shown, and that lets a save go ahead even when the list is
' empty. Saving checks the date, repeat days, department and every priority box before
' SaveDoctorsCallShedule turns the rows into DTOs for the business layer.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Data.SqlClient
Imports System.IO
Imports System.Globalization
Imports System.Web.Script.Serialization

Public Class NS_EmergencyCallShedule
    Inherits System.Web.UI.Page

    Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents ScriptManager1 As System.Web.UI.ScriptManager
    Protected WithEvents updateProgress1 As System.Web.UI.UpdateProgress
    Protected WithEvents divconfirmation As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtDate As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnDoctor As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents txtRepeatdays As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents divRepeatdays As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtDepartment As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidDepartment As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtDoctorName As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidDoctorCode As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidEdit As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnAddDoctor As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents rptDoctor As System.Web.UI.WebControls.Repeater
    Protected WithEvents tab1 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents btSave As System.Web.UI.WebControls.Button
    Protected WithEvents btClose As System.Web.UI.WebControls.Button
    Protected WithEvents btShow As System.Web.UI.WebControls.Button
    Protected WithEvents UpdatePanel1 As System.Web.UI.UpdatePanel
    Protected WithEvents spMessage As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents spMessageSave As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Page-level helper used for the session check and the client scripts. The catch blocks
    ''' declare a local of the same name that hides it.
    ''' </summary>
    Private objGenFun As GenFunction = New GenFunction()

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This runs on every request, postbacks included, so each response starts with the save
        ' button disabled on the client.
        objGenFun.RunScript(Me, "$('#btSave').attr('disabled', 'disabled');", True)
        txtRepeatdays.Focus()
        If Not IsPostBack Then
            objGenFun.CheckSession()
            ' Binding an empty table renders the repeater with no rows, so the first AddDoctor
            ' call sees Items.Count = 0.
            Dim dt As New DataTable
            rptDoctor.DataSource = dt
            rptDoctor.DataBind()
            RunScript("scrolltbl();", True)
            hidEdit.Value = "N"
            ' The invariant dd/MM/yyyy text matches the format that the save and show handlers
            ' pass to ConvertToDate.
            txtDate.Value = DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order: a typed name, then a code in hidDoctorCode (a name with no code is
    ''' reported as invalid), then repeat days. AddDoctor's result is ignored, so the inputs are
    ''' cleared even when a duplicate was rejected.
    ''' </summary>
    Protected Sub btnAddDoctor_ServerClick(sender As Object, e As EventArgs) Handles btnAddDoctor.ServerClick
        If txtDoctorName.Value = String.Empty Then
            spMessage.InnerText = "Enter Doctor Name"
            RunScript("ShowError('Warning','Enter Doctor Name.');")
            txtDoctorName.Focus()
        ElseIf hidDoctorCode.Value = String.Empty Then
            spMessage.InnerText = "Invalid Doctor Name"
            RunScript("ShowError('Warning','Invalid Doctor Name.');")
            txtDoctorName.Focus()
        ElseIf txtRepeatdays.Value = String.Empty Then
            spMessage.InnerText = "Add Repeated Days"
            RunScript("ShowError('Warning','Enter Repeated Days ');")
            txtRepeatdays.Focus()
        Else
            AddDoctor()

            txtDoctorName.Value = String.Empty
            hidDoctorCode.Value = String.Empty
            spMessage.InnerText = ""
        End If
    End Sub
    ''' <summary>
    ''' The key joins a timestamp that is precise only to the second with a Rnd value. Several
    ''' blocks registered in the same request therefore depend on the random suffix to get distinct
    ''' keys. With addScriptTag the script is wrapped to run on document ready.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub

    ''' <summary>
    ''' Copies every existing row into a new table, keeping each row's typed priority, and compares
    ''' each code with hidDoctorCode. On a match it returns False before rebinding, so the shown
    ''' list stays as it was. Otherwise the new doctor is appended with SLNO and PRIORITY both set
    ''' to Count + 1; with 3 rows shown, the new row gets 4 and 4.
    ''' </summary>
    Private Function AddDoctor() As Boolean
        Dim dt As New DataTable()
        dt.Columns.Add("DOC_NAME")
        dt.Columns.Add("DO_CODE")
        dt.Columns.Add("SLNO")
        dt.Columns.Add("PRIORITY")
        Dim lbl_Docname As New Label
        Dim lbl_DocCode As New HtmlInputHidden
        For i As Integer = 0 To rptDoctor.Items.Count - 1 ' Loop end for items
            Dim Priority As HtmlInputControl
            lbl_Docname = CType(rptDoctor.Items(i).FindControl("lblDOCNAME"), Label)
            lbl_DocCode = DirectCast(rptDoctor.Items(i).FindControl("rptDoctorCode"), HtmlInputHidden)
            Priority = CType(rptDoctor.Items(i).FindControl("txtPriority"), HtmlInputControl)
            If lbl_DocCode.Value = Me.hidDoctorCode.Value Then
                RunScript("ShowError('Warning','This Doctor Already Added.');")
                RunScript("scrolltbl();", True)
                Me.txtDoctorName.Focus()

                Return False
            Else
                dt.Rows.Add(lbl_Docname.Text, lbl_DocCode.Value, (i + 1), Priority.Value)
            End If
        Next
        ' The name is trimmed but the code is used as posted. Duplicate detection relies on exact
        ' code equality.
        dt.Rows.Add(txtDoctorName.Value.Trim(), hidDoctorCode.Value, rptDoctor.Items.Count + 1, rptDoctor.Items.Count + 1)
        rptDoctor.DataSource = dt
        rptDoctor.DataBind()
        RunScript("scrolltbl();", True)
        Me.txtDoctorName.Focus()
        Return True
    End Function




    ''' <summary>
    ''' Keeps every row whose code differs from the command argument. Survivors keep SLNO from their
    ''' old position, but their priorities are renumbered 1, 2, ... and any typed priorities are
    ''' discarded. Example: deleting B from A, B, C gives A (SLNO 1, priority 1) and C (SLNO 3,
    ''' priority 2).
    ''' </summary>
    Protected Sub rptDoctor_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs) Handles rptDoctor.ItemCommand
        If e.CommandName = "DeleteRow" Then
            Dim dt As New DataTable()
            dt.Columns.Add("DOC_NAME")
            dt.Columns.Add("DO_CODE")
            dt.Columns.Add("SLNO")
            dt.Columns.Add("PRIORITY")
            Dim lbl_Docname As New Label
            Dim lbl_DocCode As New HtmlInputHidden
            Dim j As Integer
            j = 0
            For i As Integer = 0 To rptDoctor.Items.Count - 1  ' Loop end for items
                lbl_Docname = CType(rptDoctor.Items(i).FindControl("lblDOCNAME"), Label)
                lbl_DocCode = DirectCast(rptDoctor.Items(i).FindControl("rptDoctorCode"), HtmlInputHidden)
                If lbl_DocCode.Value <> e.CommandArgument.ToString() Then
                    dt.Rows.Add(lbl_Docname.Text, lbl_DocCode.Value, i + 1, j + 1)
                    j += 1
                End If
            Next
            ' Both branches bind the table. An empty table clears the repeater.
            If dt.Rows.Count > 0 Then
                rptDoctor.DataSource = dt
                rptDoctor.DataBind()
            Else
                rptDoctor.DataSource = dt
                rptDoctor.DataBind()
            End If
            RunScript("scrolltbl();", True)
        End If
    End Sub
    ''' <summary>
    ''' Checks the date, trimmed repeat days and department in that order, and returns at the first
    ''' failure with a warning and focus on that field.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSave.Click
        Dim objGen As New GenFunction()
        Try
            If txtDate.Value = String.Empty Then
                objGen.RunScript(Me, "ShowError('Warning','Select the date');", False)
                txtDate.Focus()
                Return
            ElseIf txtRepeatdays.Value.Trim.Length = 0 Then
                objGen.RunScript(Me, "ShowError('Warning','Repeated days cannot be empty');", False)
                txtRepeatdays.Focus()
                Return
            ElseIf hidDepartment.Value.Trim = "" Then
                objGen.RunScript(Me, "ShowError('Warning','Select the department');", False)
                txtDepartment.Focus()
                Return
            Else
                Dim pscnt As Integer = 0
                ' Proceeds when rows are present or a loaded schedule is being edited. With
                ' hidEdit "Y" and no rows, the loop below never runs, pscnt stays 0 and an empty
                ' list is saved.
                If rptDoctor.Items.Count > 0 Or hidEdit.Value = "Y" Then
                    Dim ii As Control = rptDoctor.Controls(rptDoctor.Controls.Count - 1).Controls(0)
                    For i As Integer = 0 To rptDoctor.Items.Count - 1  ' Loop end for items

                        Dim PrictxtBox As HtmlInputText = DirectCast(rptDoctor.Items(i).FindControl("txtPriority"), HtmlInputText)
                        ' Counts blank priority boxes. When several are blank, focus ends on the
                        ' last one.
                        If PrictxtBox.Value = "" Then
                            pscnt = pscnt + 1
                            PrictxtBox.Focus()
                        End If
                    Next
                    ii = Nothing
                    If pscnt = 0 Then

                        ' On success the header fields and hidEdit are reset, but the repeater
                        ' keeps the saved rows on screen.
                        If SaveDoctorsCallShedule() Then
                            RunScript("ShowSuccess('Call schedules saved');")
                            txtRepeatdays.Value = ""
                            txtDepartment.Value = ""
                            divRepeatdays.InnerHtml = ""
                            hidEdit.Value = "N"
                            txtDate.Value = DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                            objGenFun.RunScript(Me, "$('#btSave').attr('disabled', 'disabled');", True)
                        End If

                    Else

                        RunScript("ShowError('Warning','Priority Cannot be Blank');")
                    End If
                Else
                    objGen.RunScript(Me, "ShowError('Warning','Select Doctors from the list');", False)
                    txtDoctorName.Focus()
                    RunScript("scrolltbl();", True)
                    Return
                End If

            End If
        Catch ex As Exception
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the date, department and repeat days from the form, then builds one DTO per repeater
    ''' row in display order and hands the list to the business layer. Any exception, such as CInt
    ''' failing on non-numeric repeat days, is logged and yields False.
    ''' </summary>
    Public Function SaveDoctorsCallShedule() As Boolean
        Dim DocSheduleList As New List(Of NSDoctorCallSheduleDto)
        Dim objGen As New GenFunction()
        Dim objdocbll As New NSDoctorCallSheduleBLL
        Dim date1 As Date
        Dim DepartId As String = ""
        Dim Repeatdays As Integer
        Try
            objGen.ConvertToDate(txtDate.Value, date1, "dd/MM/yyyy")
            DepartId = hidDepartment.Value.Trim
            ' The click handler already rejects blank repeat days, so the 0 branch applies only
            ' when this method is called from elsewhere.
            If String.IsNullOrEmpty(txtRepeatdays.Value) Then
                Repeatdays = 0
            Else
                Repeatdays = CInt(txtRepeatdays.Value.Trim)
            End If
            For i As Integer = 0 To rptDoctor.Items.Count - 1  ' Loop end for items

                Dim _objdto As New NSDoctorCallSheduleDto
                _objdto.DoCode = DirectCast(rptDoctor.Items(i).FindControl("rptDoctorCode"), HtmlInputHidden).Value
                Dim txtPriority As HtmlInputControl = DirectCast(rptDoctor.Items(i).FindControl("txtPriority"), HtmlInputControl)

                ' Val parses leading digits and returns 0 for text with none. A priority of 0 or
                ' non-numeric text falls back to the row's position: "abc" in the second row gives
                ' rank 2, and "3x" gives rank 3.
                Dim Pnumber As Integer = Val(txtPriority.Value)
                _objdto.DocRank = IIf(Pnumber = 0, i + 1, Pnumber)
                DocSheduleList.Add(_objdto)

            Next
            If objdocbll.SaveDoctorsCallShedule(DocSheduleList, date1, DepartId, Repeatdays) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            objGen.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the stored schedule for the chosen date and department and binds it directly,
    ''' replacing any unsaved rows. hidEdit becomes "Y" only when rows came back, which is what lets
    ''' a later save accept an empty list.
    ''' </summary>
    Protected Sub btnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btShow.Click
        Try
            Dim objdoc As New NSDoctorCallSheduleBLL
            Dim dtdoc As New DataTable
            Dim objgen As New GenFunction()
            Dim frmdate As Date
            objgen.ConvertToDate(txtDate.Value, frmdate, "dd/MM/yyyy")
            dtdoc = objdoc.GetDoctorShedule(frmdate, hidDepartment.Value)
            If dtdoc.Rows.Count > 0 Then
                rptDoctor.DataSource = dtdoc
                rptDoctor.DataBind()
                hidEdit.Value = "Y"
            Else
                rptDoctor.DataSource = dtdoc
                rptDoctor.DataBind()
                hidEdit.Value = "N"
            End If
            txtDoctorName.Focus()
            RunScript("scrolltbl();", True)
        Catch ex As Exception
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the doctor inputs and binds an empty string, which enumerates to no characters, so
    ''' the repeater shows no rows. hidEdit and the date, department and repeat-days fields are left
    ''' unchanged.
    ''' </summary>
    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Try
            txtDoctorName.Value = String.Empty
            hidDoctorCode.Value = String.Empty
            rptDoctor.DataSource = ""
            rptDoctor.DataBind()
        Catch ex As Exception
            Dim objGenFun As New GenFunction()
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


End Class
