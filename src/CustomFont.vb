Module CustomFont
    'Using ressources
    Private _pfc As System.Drawing.Text.PrivateFontCollection = Nothing

    Public ReadOnly Property GetInstance(ByVal Size As Single, ByVal style As FontStyle) As Font
        Get
            ' Loaded once on first request; later calls only make a new Font of that size and
            ' style.
            If _pfc Is Nothing Then LoadFont()
            Return New Font(_pfc.Families(0), Size, style)
        End Get
    End Property

    Private Sub LoadFont()
        Try
            _pfc = New Drawing.Text.PrivateFontCollection

            ' AddMemoryFont needs an unmanaged pointer, so the resource bytes are copied there
            ' first. The collection keeps using that memory, so it stays allocated.
            Dim fontMem As IntPtr = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(My.Resources.PRESDNTN.Length)
            System.Runtime.InteropServices.Marshal.Copy(My.Resources.PRESDNTN, 0, fontMem, My.Resources.PRESDNTN.Length)
            _pfc.AddMemoryFont(fontMem, My.Resources.PRESDNTN.Length)
        Catch ex As Exception

        End Try
    End Sub

End Module
