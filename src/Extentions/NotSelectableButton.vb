' A WinForms button that cannot take focus unless its Selectable property is set to True, which
' turns the Selectable control style on or off.
Imports System.ComponentModel

Namespace Extentions
    Public Class NotSelectableButton
        Inherits Button

        Public Sub New()
            'フォーカスを得ない
            SetStyle(ControlStyles.Selectable, False)
        End Sub

        Private _Selectable As Boolean
        ''' <summary>
        ''' False matches the field's initial value and the style cleared in the constructor, so the
        ''' designer writes out only True.
        ''' </summary>
        <DefaultValue(False)> _
        <Category("動作")> _
        <Description("コントロールにフォーカスが設定されるかどうかを示す値を取得または設定します。")> _
        Public Property Selectable() As Boolean
            Get
                Return _Selectable
            End Get
            Set(ByVal value As Boolean)
                ' An unchanged value returns early and skips a redundant SetStyle call.
                If _Selectable = value Then Return
                _Selectable = value
                'フォーカスを得るかどうかを変更するためのアレでソレな奴
                SetStyle(ControlStyles.Selectable, value)
            End Set
        End Property

    End Class
End Namespace
