' Stand-in for one run-time member: My.Computer.Clipboard.GetDataObject. Under Mono the run-time
' clipboard gives Nothing while it is empty, where Windows gives an empty data object; Form1 reads
' GetDataPresent from the result. This hands on to the real clipboard and gives an empty
' DataObject in place of Nothing. Compiled into memo by src/memo.vbproj.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Clipboard() As ClipboardStandIn
            Get
                Return New ClipboardStandIn
            End Get
        End Property
    End Class

    Friend Class ClipboardStandIn

        Public Function GetDataObject() As System.Windows.Forms.IDataObject
            Dim data As System.Windows.Forms.IDataObject = System.Windows.Forms.Clipboard.GetDataObject()
            If data Is Nothing Then data = New System.Windows.Forms.DataObject
            Return data
        End Function
    End Class
End Namespace
