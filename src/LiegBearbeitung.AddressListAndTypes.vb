' Opens the FAdresslist dialog from the LiegBearbeitung user control, handing it the control's
' data source along with the town, postcode, street, house number, address id and coordinate text
' boxes. It also declares nested helper types: a holder for one value box, one date box and one
' date picker, two delegate signatures, and an enum.
Imports System.Drawing
Imports System.Windows.Forms
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIO.TORTERIO2DEngine.TORTERIODocuments
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphFacilities
Imports TORTERIO.XMLStructure
Imports TORTERIO.TORTERIOCollections
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure.XMLDocument
Imports TORTERIO.XMLStructure.XMLProject
Imports GarlaRen.Liegenschaftsmanagement
Imports TORTERIO.XMLStructure.Base
Imports TORTERIO.TORTERIO2DEngine.Common
Imports PMRuntime.ClientLibrary
Imports LROOESecure.Interface
Imports TORTERIO.XMLStructure.GraphElements

Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

    Private Sub AdressenlisteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdressenlisteBtn.Click
        Try
            Using iconBitmap As Bitmap = My.Resources.Liegenschaftsmanagement
                ' GetHicon creates an unmanaged icon handle, and Icon.FromHandle does not take
                ' ownership of it. The Finally block therefore hands the handle to
                ' M_Shared.ReleaseIconHandle, but only after the dialog is closed and disposed, so
                ' the icon stays valid while the dialog is shown.
                Dim hIcon As IntPtr = iconBitmap.GetHicon()
                Try
                    Using adresslist As New FAdresslist(Me.m_DataSource, txtOrt, txtPLZ, txtStrasse, txtHausNr, txtAD_ID, txtx_Koord, txty_Koord)
                        adresslist.Icon = System.Drawing.Icon.FromHandle(hIcon)
                        adresslist.StartPosition = FormStartPosition.CenterParent
                        ' ShowDialog blocks until the dialog closes, so the form is disposed and
                        ' the handle released only after the user is finished with it.
                        adresslist.ShowDialog(Me.ParentForm)
                    End Using
                Finally
                    M_Shared.ReleaseIconHandle(hIcon)
                End Try
            End Using
        Catch ex As Exception
            ' Any failure, including icon creation, is shown to the user with the exception
            ' message appended, and is not rethrown.
            TORTERIO.LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Öffnen der Adressenliste. " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The constructor only stores the three references it is given. It performs no checks, so any
    ''' of them may be Nothing.
    ''' </summary>
    Private Class WertControlGroup
        Public ValueBox As System.Windows.Forms.TextBox
        Public DateBox As System.Windows.Forms.TextBox
        Public DatePicker As System.Windows.Forms.DateTimePicker

        Public Sub New(ByVal valueTextBox As System.Windows.Forms.TextBox, ByVal dateTextBox As System.Windows.Forms.TextBox, ByVal dateTimePicker As System.Windows.Forms.DateTimePicker)
            ValueBox = valueTextBox
            DateBox = dateTextBox
            DatePicker = dateTimePicker
        End Sub
    End Class

    Private Delegate Sub ControlValueChanged(ByVal sender As System.Windows.Forms.Control, ByVal e As GarlaRen.LiegtMgmt.ControlValueChangedEventArgs)

    Public Delegate Sub EditFinalizedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Each member has an explicit Integer value from 0 to 3, so stored or compared numeric values
    ''' do not change if the members are reordered.
    ''' </summary>
    Private Enum LiegIdSourceEnum As Integer
        LiegList = 0
        GraphicSelection = 1
        DragDrop = 2
        none = 3
    End Enum
End Class
