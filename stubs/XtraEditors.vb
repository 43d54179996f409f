' Stand-in for the DevExpress XtraEditors that frmAktivasi is drawn with (no registry serves them):
' plain Windows Forms controls with only the members that the designer uses.
Public Class XtraForm
    Inherits Form
End Class

Public Class SimpleButton
    Inherits Button
End Class

Public Class LabelControl
    Inherits Label
    Public Sub New()
        AutoSize = True
    End Sub
End Class

Public Class TextEdit
    Inherits TextBox
    Public Property EnterMoveNextControl As Boolean
    Public ReadOnly Property Properties As New Repository.RepositoryItemTextEdit(Me)

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If EnterMoveNextControl AndAlso keyData = Keys.Enter Then Return Parent.SelectNextControl(Me, True, True, True, True)
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class

Public Class MemoEdit
    Inherits TextEdit
    Public Sub New()
        Multiline = True
    End Sub
End Class

Namespace Controls
    Public Enum BorderStyles
        Office2003
    End Enum
End Namespace

Namespace Repository
    Public Class RepositoryItemTextEdit
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly Owner As TextEdit

        Public Sub New(ByVal owner As TextEdit)
            Me.Owner = owner
        End Sub

        ''' <summary>
        ''' Here BorderStyle is only stored and changes nothing on screen, while in the real library
        ''' it sets how the editor's border is drawn.
        ''' </summary>
        Public Property BorderStyle As Controls.BorderStyles

        Public Property MaxLength As Integer
            Get
                Return Owner.MaxLength
            End Get
            Set(ByVal value As Integer)
                Owner.MaxLength = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return Owner.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                Owner.ReadOnly = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            Owner.SuspendLayout()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Owner.ResumeLayout()
        End Sub
    End Class
End Namespace
