''' <summary>
''' Collects well header details for a LAS file that has none and writes them into the shared
''' MDIForm1.headInfoM object. The well identifier style (UWI or API) comes from MDIForm1.wellId,
''' and the two radio buttons keep that setting and the relabelled fields txt17 to txt20 in step.
''' Continue checks the two elevation boxes, copies every field across and sets
''' MDIForm1.HaveCreatedHeader to True. Cancel sets it to False.
''' </summary>
Public Class FrmCreateHeader
    Dim HeadInfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo

    'shows info for creating a headfile for a las file that does not have one

    Private Sub FrmCreateHeader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any wellId other than "uwi" gets the API layout. Setting a radio button's Checked here
        ' can raise the CheckedChanged handlers below, which rewrite these labels again.
        If MDIForm1.wellId = "uwi" Then
            Me.lbl17.Text = "Prov/State:"
            Me.lbl18.Text = "CNTY:"
            Me.lbl19.Text = "UWI:"
            Me.lbl20.Text = "Licence:"
            Me.radUWI.Checked = True
        Else
            Me.lbl17.Text = "State:"
            Me.lbl18.Text = "CNTY:"
            Me.lbl19.Text = "API:"
            Me.lbl20.Visible = False
            Me.txt20.Visible = False
            Me.radAPI.Checked = True
        End If

        Me.lblWell.Text = MDIForm1.CreateHeaderFileName

    End Sub

    Private Sub CmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        'some simpler error trapping just to remind people
        If Me.txtElevPermDatum.Text <> Nothing And Not IsNumeric(Me.txtElevPermDatum.Text) Then
            MessageBox.Show("The 'Elev. of Perm Datum' value entered is not a number. Enter a number or leave blank.")
            Exit Sub
        End If

        ' The empty-or-numeric check covers only the two elevation boxes. For example, "12a" shows
        ' the message and leaves without writing anything to headInfoM.
        If Me.txtElevRef.Text <> Nothing And Not IsNumeric(Me.txtElevRef.Text) Then
            MessageBox.Show("The 'Elevation of Ref' value entered is not a number. Enter a number or leave blank")
            Exit Sub
        End If

        ' Blank elevations become -9999.25, stored as text in the box. This means the header
        ' fields below are never left empty.
        If Me.txtElevPermDatum.Text = Nothing Then Me.txtElevPermDatum.Text = -9999.25
        If Me.txtElevRef.Text = Nothing Then Me.txtElevRef.Text = -9999.25

        ' These fields are copied as raw text with no trimming or checks, apart from the
        ' elevations validated above.
        MDIForm1.headInfoM.w_company_name = Me.txtCompany.Text
        MDIForm1.headInfoM.w_well_name = Me.txtWellName.Text
        MDIForm1.headInfoM.w_field = Me.txtField.Text
        MDIForm1.headInfoM.w_loc = Me.txtLocation.Text
        MDIForm1.headInfoM.w_service_company = Me.txtServiceCo.Text

        ' txt19 holds the UWI or the API depending on the radio choice. Only the UWI layout writes
        ' txt20 to w_licence.
        If Me.radUWI.Checked Then
            MDIForm1.headInfoM.w_prov_state = Me.txt17.Text
            MDIForm1.headInfoM.w_county = Me.txt18.Text
            MDIForm1.headInfoM.w_uwi = Me.txt19.Text
            'if we get a licence number write that too
            MDIForm1.headInfoM.w_licence = Me.txt20.Text
        Else
            MDIForm1.headInfoM.w_prov_state = Me.txt17.Text
            MDIForm1.headInfoM.w_county = Me.txt18.Text
            MDIForm1.headInfoM.w_api = Me.txt19.Text
            Me.txt20.Visible = False
            Me.lbl20.Visible = False
        End If
        MDIForm1.headInfoM.w_lat = Me.txtLat.Text
        MDIForm1.headInfoM.w_long = Me.txtLong.Text

        MDIForm1.headInfoM.w_gdat = Me.txtGeodetic.Text

        MDIForm1.headInfoM.w_elev_perm_datum = Me.txtElevPermDatum.Text
        MDIForm1.headInfoM.w_elev_ref = Me.txtElevRef.Text
        MDIForm1.headInfoM.w_x = Me.txtEW.Text
        MDIForm1.headInfoM.w_y = Me.txtNS.Text
        MDIForm1.headInfoM.w_hzcs = Me.txtHorzCoordSys.Text
        MDIForm1.headInfoM.w_date = Me.txtDate.Text

        'tell the mdi form we have written the header
        MDIForm1.HaveCreatedHeader = True
        ' The flag is set before the form closes, so MDIForm1 can already see it. The prompt then
        ' tells the user to press continue on the main form.
        Me.Close()

        MessageBox.Show("Click the 'continue' button")

    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'tell the mdi form we are cancelling out
        'if we do cancel then the program will abort
        MDIForm1.HaveCreatedHeader = False
        ' Closing without setting the flag True is what MDIForm1 reads as a cancel.
        Me.Close()
    End Sub

    Private Sub RadAPI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAPI.CheckedChanged

        ' This handler runs both when API is checked and when it is unchecked. In the unchecked
        ' case it switches to the UWI layout and saves the choice to MDIForm1.wellId, which Load
        ' reads the next time the form opens.
        If radAPI.Checked = True Then
            MDIForm1.wellId = "api"
            Me.lbl17.Text = "State:"
            Me.lbl18.Text = "County:"
            Me.lbl19.Text = "API:"
            Me.lbl20.Visible = False
            Me.txt20.Visible = False

            Me.radUWI.Checked = False
        Else
            'otherwise we want to change the other radio button to true
            MDIForm1.wellId = "uwi"
            Me.radUWI.Checked = True
            Me.lbl17.Text = "Prov/State:"
            Me.lbl18.Text = "County:"
            Me.lbl19.Text = "UWI:"
            Me.lbl20.Visible = True
            Me.txt20.Visible = True
            Me.lbl20.Text = "License:"
            Me.radAPI.Checked = False
        End If
    End Sub

    Private Sub RadUWI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUWI.CheckedChanged
        ' This handler chooses the layout from radAPI's state, not radUWI's own state, and it
        ' leaves MDIForm1.wellId unchanged.
        If radAPI.Checked = True Then
            Me.lbl17.Text = "State:"
            Me.lbl18.Text = "County:"
            Me.lbl19.Text = "API:"
            Me.lbl20.Visible = False
            Me.txt20.Visible = False
            Me.radUWI.Checked = False
        Else
            Me.radUWI.Checked = True
            Me.lbl17.Text = "Prov/State:"
            Me.lbl18.Text = "County:"
            Me.lbl19.Text = "UWI:"
            Me.lbl20.Visible = True
            Me.txt20.Visible = True
            Me.lbl20.Text = "License:"
            Me.radAPI.Checked = False
        End If
    End Sub

End Class
