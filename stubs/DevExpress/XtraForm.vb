' Stands in for DevExpress: DevExpress.XtraEditors.XtraForm (skinned form) on a plain System.Windows.Forms.Form.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form

        Public Sub New()
            IconOptions = New FormIconOptions(Me)
            AddHandler Appearance.Changed, Sub() BackgroundImage = Appearance.Image
        End Sub

        Public ReadOnly Property IconOptions As FormIconOptions
        Public ReadOnly Property Appearance As New AppearanceObject

        ' Mono stops at the first editor that cancels; the forms expect every editor validated.
        Public Overrides Function ValidateChildren(validationConstraints As ValidationConstraints) As Boolean
            Return ContainerValidation.ValidateChildrenOf(Me, validationConstraints)
        End Function
    End Class

    ' The form's icon; Nothing keeps the default icon.
    Public Class FormIconOptions
        Private ReadOnly _form As Form
        Private _icon As Icon

        Friend Sub New(form As Form)
            _form = form
        End Sub

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                _icon = value
                If value IsNot Nothing Then _form.Icon = value
            End Set
        End Property
    End Class

End Namespace
