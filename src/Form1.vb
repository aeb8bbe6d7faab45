''' <summary>
''' Lets the user view and change the icon spacing values IconSpacing and IconVerticalSpacing under
''' the current user's Control Panel\Desktop\WindowMetrics registry key. Load reads both stored
''' strings into two sliders and their text boxes, and sliders and boxes mirror each other while
''' editing. The kept flags are set at load and cleared when a typed value reaches a slider, and
''' they decide which values Apply writes back; button1 writes 100 for both instead.
''' </summary>
Public Class Form1
    ' Set while a stored value is not applied, so that Apply keeps it until the user sets that slider.
    Private horKept, verKept As Boolean

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The stored value is a string. "25" is used only when the value is absent, and a value
        ' outside the slider's 0 to 300 range is not applied: Apply leaves it stored.
        horspace.Value = My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel", True).OpenSubKey("Desktop", True).OpenSubKey("WindowMetrics", True).GetValue("IconSpacing", "25")
        ' Err.Number is nonzero when the key is missing or the assignment fails, for example a
        ' stored "400" above the slider's range.
        horKept = Err.Number <> 0
        ' Cleared so the check after the vertical read sees only that read's error.
        Err.Clear()
        horTextBox1.Text = horspace.Value
        verspace.Value = My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel", True).OpenSubKey("Desktop", True).OpenSubKey("WindowMetrics", True).GetValue("IconVerticalSpacing", "25")
        verKept = Err.Number <> 0
        verTextBox2.Text = verspace.Value
    End Sub

    Private Sub LinkLabel1_Click(sender As Object, e As EventArgs) Handles LinkLabel1.Click
        Process.Start("http://www.toolsite.example")
    End Sub

    Private Sub horspace_Scroll(sender As Object, e As EventArgs) Handles horspace.Scroll
        horTextBox1.Value = horspace.Value
    End Sub

    Private Sub verspace_Scroll(sender As Object, e As EventArgs) Handles verspace.Scroll
        verTextBox2.Value = verspace.Value
    End Sub

    Private Sub apply_Click(sender As Object, e As EventArgs) Handles apply.Click
        On Error Resume Next
        ' Written as a string, matching how Load reads it: a slider at 75 writes "75".
        If Not horKept Then My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel", True).OpenSubKey("Desktop", True).OpenSubKey("WindowMetrics", True).SetValue("IconSpacing", CStr(horspace.Value), Microsoft.Win32.RegistryValueKind.String)
        If Not verKept Then My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel", True).OpenSubKey("Desktop", True).OpenSubKey("WindowMetrics", True).SetValue("IconVerticalSpacing", CStr(verspace.Value), Microsoft.Win32.RegistryValueKind.String)
        MsgBox("A restart is required to see the effects.", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        ' Ignores the sliders and kept flags; with no On Error here, a missing key raises an
        ' error.
        My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel", True).OpenSubKey("Desktop", True).OpenSubKey("WindowMetrics", True).SetValue("IconSpacing", "100", Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel", True).OpenSubKey("Desktop", True).OpenSubKey("WindowMetrics", True).SetValue("IconVerticalSpacing", "100", Microsoft.Win32.RegistryValueKind.String)
        MsgBox("A restart is required to see the effects.", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub horTextBox1_TextChanged(sender As Object, e As EventArgs) Handles horTextBox1.TextChanged
        On Error Resume Next
        ' Both "abc" (bad format) and "500" (above range) fail, so the slider and flag stay
        ' unchanged.
        horspace.Value = Convert.ToInt32(horTextBox1.Text)
        If Err.Number = 0 Then horKept = False
    End Sub

    Private Sub verTextBox2_TextChanged(sender As Object, e As EventArgs) Handles verTextBox2.TextChanged
        On Error Resume Next
        verspace.Value = Convert.ToInt32(verTextBox2.Text)
        If Err.Number = 0 Then verKept = False
    End Sub
End Class
