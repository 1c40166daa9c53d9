' When the test button is clicked, this form runs a chain of GPIB driver installation checks and
' writes a report into txtResults. TestGpibDirEnvVar, TestGpibIniFile and TestGpibLib run in that
' order. The first failure ends the chain, so later checks run only after earlier ones pass. The
' library result is a bit field, decoded into where the DLL was found.
Option Strict Off
Option Explicit On

Public Class frm4Verify
    ''' <summary>
    ''' A carriage return and line feed pair, used to separate report lines in the text box.
    ''' </summary>
    Dim NL As String = Chr(13) & Chr(10)      ' new line
    Private Sub frm4Verify_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' This handler is wired to cmdTest. A zero from either of the first two checks counts as
    ''' failure.
    ''' </summary>
    Private Sub cmdVerify_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        txtResults.Text = ""   'clear

        Dim val As Integer = TestGpibDirEnvVar()

        If val = 0 Then
            txtResults.Text = "GPIBDIR not found" & NL & _
                                "Uninstall all GPIB drivers and re-install LANTAVIA's Driver"
            Exit Sub
        End If

        ' This assignment replaces the text, and every later message appends to it.
        txtResults.Text = "GPIBDIR found"

        val = TestGpibIniFile()
        If val = 0 Then
            txtResults.Text = txtResults.Text & NL & "GPIB.INI file not in GPIBDIR folder"
            txtResults.Text = txtResults.Text & NL & _
                                              "Uninstall all GPIB drivers and re-install LANTAVIA's Driver"

            Exit Sub
        End If

        txtResults.Text = txtResults.Text & NL & "GPIB.INI file found in GPIBDIR folder"


        val = TestGpibLib()
        ' Bit 1 must be set for the DLL to count as found and correct.
        If (val And 1) <> 1 Then
            txtResults.Text = txtResults.Text & NL & "GPIB-32.DLL missing or wrong DLL"
            txtResults.Text = txtResults.Text & NL & _
                                "Uninstall all GPIB drivers and re-install LANTAVIA 488.2V3 Driver"
            Exit Sub
        End If

        ' Location bits are tested as 16, 32, 64, then 128, and each branch exits, so only the
        ' first set bit is reported. For example, val = 49 (1+16+32) reports only the current
        ' directory.
        If ((val And 16) = 16) Then
            txtResults.Text = txtResults.Text & NL & "GPIB-32 DLL found in current directory"
            txtResults.Text = txtResults.Text & NL & _
                                "Warning - This location may not be available to other programs"
            txtResults.Text = txtResults.Text & NL & _
                            "Suggest moving the GPIB-32.DLL to the Windows System32 Directory"
            Exit Sub
        End If

        If ((val And 32) = 32) Then
            txtResults.Text = txtResults.Text & NL & _
                                   "GPIB-32 DLL found in Windows System32 Directory"
            Exit Sub
        End If

        If ((val And 64) = 64) Then
            txtResults.Text = txtResults.Text & NL & _
                              "GPIB-32 DLL found in Windows Directory"
            Exit Sub
        End If

        ' If no location bit is set, the report ends after the GPIB.INI line.
        If ((val And 128) = 128) Then
            txtResults.Text = txtResults.Text & NL & _
               "GPIB-32 DLL found in Path Directory"
            txtResults.Text = txtResults.Text & NL & _
               "Warning - This location may not be available to other programs"
            txtResults.Text = txtResults.Text & NL & _
               "Suggest moving the GPIB-32.DLL to the Windows System32 Directory"

        End If


    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Hide keeps the form instance so it can be shown again.
        Me.Hide()
    End Sub
End Class
