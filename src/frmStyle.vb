Option Compare Text

Module frmStyle
    ''' <summary>
    ''' The settings dialog being built. config's constructor sets it before calling get_style.
    ''' </summary>
    Friend cfg As config

    ''' <summary>
    ''' Fills the dialog's check boxes and path boxes from what config.save_cfg saved.
    ''' </summary>
    Public Sub get_style()
        On Error Resume Next
        Dim i As Integer
        For i = 1 To 5
            CType(cfg.Controls("Check" & i), CheckBox).Checked = GetSetting("Advanced Flash Player", "Settings", "Check" & i, "False")
            cfg.Controls("Text" & (i + 6)).Text = GetSetting("Advanced Flash Player", "Settings", "Text" & (i + 6), "")
        Next
    End Sub
End Module
