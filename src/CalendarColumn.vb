''' <summary>
''' A DataGridView column whose default cell template is a CalendarCell; assigning a template that
''' is not a CalendarCell or a subclass throws InvalidCastException, while Nothing passes through to
''' the base property.
''' </summary>
Public Class CalendarColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New CalendarCell())
    End Sub

    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)

            If Not value Is Nothing AndAlso Not GetType(CalendarCell).IsAssignableFrom(value.[GetType]()) Then
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property


End Class
