' Keeps a most-recently-used list of file names, lowercased, with the newest at index 0 and the
' list capped at Capacity. Add moves a repeated name to the front. Load rebuilds the list from the
' "MRU" settings section in numeric key order. Save deletes the stored MRU key, trims the list,
' and writes each entry under its index.
Option Strict Off

Public Class MRUCollection
    Private m_colMRU As New Specialized.StringCollection
    Private m_iCapacity As Integer = 5

    Public Sub Add(ByVal sFile As String)
        If m_colMRU.Count = 0 Then
            m_colMRU.Add(sFile.ToLower)
        Else
            ' Removing first makes a repeat Add move the name to the front instead of listing it
            ' twice. Case is ignored because every name is stored lowercased.
            m_colMRU.Remove(sFile.ToLower)
            m_colMRU.Insert(0, sFile.ToLower)
            ' With capacity 5 and five names, adding a new one gives a count of 6, so the oldest
            ' entry, at index 5, is dropped.
            If m_colMRU.Count > m_iCapacity Then m_colMRU.RemoveAt(m_colMRU.Count - 1)
        End If
    End Sub

    Public Sub Clear()
        m_colMRU.Clear()
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Count = m_colMRU.Count()
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As String
        Get
            Item = m_colMRU.Item(index)
        End Get
    End Property


    Public Sub Load(ByVal sAppName As String)
        Dim settings(,) As String
        Dim i As Integer
        Dim j As Integer

        Clear()
        settings = GetAllSettings(sAppName, "MRU")
        If Not settings Is Nothing Then
            For i = 0 To UBound(settings)
                For j = 0 To UBound(settings, 1)
                    ' Setting key i goes to list position i, so entries reload in the order Save
                    ' wrote them.
                    If i = CInt(settings(j, 0)) Then
                        m_colMRU.Add(settings(j, 1).ToLower())
                        Exit For
                    End If
                Next
            Next i
            If m_colMRU.Count() > m_iCapacity Then
                TrimToCapacity()
            End If
        End If
    End Sub

    Public Property Capacity() As Integer
        Get
            Capacity = m_iCapacity
        End Get
        Set(ByVal val As Integer)
            ' A lower capacity does not trim the list here; the next Load or Save does.
            m_iCapacity = val
        End Set
    End Property

    Public Sub Remove(ByVal sFile As String)
        m_colMRU.Remove(sFile.ToLower)
    End Sub

    Public Sub Save(ByVal sAppName As String)
        Dim MRU As Microsoft.Win32.RegistryKey
        Dim i As Integer

        MRU = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\Bravetro Secret Caretaker", True)
        If Not (MRU Is Nothing) Then
            MRU.DeleteSubKey("MRU", False)
            MRU.Close()
        End If
        MRU = Nothing

        If m_colMRU.Count() > m_iCapacity Then
            TrimToCapacity()
        End If
        For i = 0 To m_colMRU.Count() - 1
            SaveSetting(sAppName, "MRU", i.ToString(), m_colMRU.Item(i))
        Next
    End Sub

    Private Sub TrimToCapacity()
        Dim i As Integer
        ' Each pass removes index m_iCapacity while later items shift down. With a count of 7 and
        ' capacity 5 it removes twice.
        For i = Me.Count() - 1 To m_iCapacity Step -1
            m_colMRU.RemoveAt(m_iCapacity)
        Next i
    End Sub

End Class
