Option Strict On
Option Explicit On 


Module modForm

    Public Sub SaveFormPosition(ByVal aForm As Form)
        ' Bounds are saved only in the Normal state, so a maximized or minimized window never
        ' replaces the last normal placement.
        If aForm.WindowState = FormWindowState.Normal Then
            SaveSetting(Application.ProductName, aForm.Name, "X", aForm.Location.X.ToString)
            SaveSetting(Application.ProductName, aForm.Name, "Y", aForm.Location.Y.ToString)
            SaveSetting(Application.ProductName, aForm.Name, "Width", aForm.Size.Width.ToString)
            SaveSetting(Application.ProductName, aForm.Name, "Height", aForm.Size.Height.ToString)
        End If
    End Sub

    Public Sub RestoreFormPosition(ByVal aForm As Form)
        ' Manual is needed, or the form's start position would override the restored Location.
        aForm.StartPosition = FormStartPosition.Manual
        Dim aLocation As New Point
        Dim aSize As New Size
        ' Each default is the form's current value, so with nothing stored the form keeps its
        ' design-time bounds; a non-numeric stored value makes CInt throw.
        aLocation.X = CInt(GetSetting(Application.ProductName, aForm.Name, "X", aForm.Location.X.ToString))
        aLocation.Y = CInt(GetSetting(Application.ProductName, aForm.Name, "Y", aForm.Location.Y.ToString))
        aSize.Width = CInt(GetSetting(Application.ProductName, aForm.Name, "Width", aForm.Size.Width.ToString))
        aSize.Height = CInt(GetSetting(Application.ProductName, aForm.Name, "Height", aForm.Size.Height.ToString))
        aForm.Location = aLocation
        aForm.Size = aSize
    End Sub
End Module
