''' <summary>
''' Flattens a form's whole control tree into one Collection: the constructor clears the shared
''' list, then ControlWalker recurses, adding each child before that child's own descendants.
''' </summary>
Public Class ControlsCollection
    ''' <summary>
    ''' Shared, so constructing another ControlsCollection replaces the list that every existing
    ''' instance's Controls property returns.
    ''' </summary>
    Private Shared m_controls As Collection

    Public Sub New(ByVal myForm As Form)
        m_controls = New Collection
        Dim walker As New ControlWalker(myForm)
    End Sub

    Public ReadOnly Property Controls() As Collection
        Get
            Return m_controls
        End Get
    End Property

    Private Class ControlWalker
        Public Sub New(ByVal Container As Object)
            Dim walker As ControlWalker
            If Container.haschildren Then
                For Each ctl As Control In Container.controls
                    m_controls.Add(ctl)
                    If ctl.HasChildren Then
                        walker = New ControlWalker(ctl)
                    End If
                Next
            End If
        End Sub
    End Class
End Class
