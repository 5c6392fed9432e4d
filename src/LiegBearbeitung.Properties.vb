' Exposes the control's editing state through properties over m_ fields; setting Dirty while the
' mode is Edit enables the save and cancel buttons.
Imports CommonUIControls
Imports TORTERIO.BLL
Imports TORTERIO.Interfaces
Imports TORTERIO.Core

Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

    Protected WithEvents Label21 As Label

    Public Property Dirty As Boolean
        Get
            Return m_Dirty
        End Get
        Set(ByVal value As Boolean)
            m_Dirty = value
            ' Only Edit mode enables the buttons; assigning False never disables them.
            If m_LiegMode = ModeEnum.Edit Then
                cmdSaveLieg.Enabled = True
                cmdCancelLieg.Enabled = True
            End If
        End Set
    End Property

    Public Property LiegId As String
        Get
            Return m_LiegId
        End Get
        Set(ByVal value As String)
            m_LiegId = value
        End Set
    End Property

    Public Property LiegMode As ModeEnum
        Get
            Return m_LiegMode
        End Get
        Set(ByVal value As ModeEnum)
            ' Changing the mode leaves the buttons as they are and only affects later Dirty
            ' assignments.
            m_LiegMode = value
        End Set
    End Property

    Public ReadOnly Property Cancled As Boolean
        Get
            Return m_Cancled
        End Get
    End Property

End Class
