Imports System.Text
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ItemHoyu4 As ItemControl
    Friend WithEvents ItemHoyu11 As ItemControl
    Friend WithEvents ItemHoyu6 As ItemControl
    Friend WithEvents ItemHoyu13 As ItemControl
    Friend WithEvents ItemHoyu3 As ItemControl
    Friend WithEvents ItemHoyu10 As ItemControl
    Friend WithEvents ItemHoyu5 As ItemControl
    Friend WithEvents ItemHoyu9 As ItemControl
    Friend WithEvents ItemHoyu2 As ItemControl
    Friend WithEvents ItemHoyu1 As ItemControl
    Friend WithEvents GrpBoxTax As System.Windows.Forms.GroupBox
    Friend WithEvents rbnTaxI As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaxO As System.Windows.Forms.RadioButton
    Friend WithEvents lbl売上単価から As System.Windows.Forms.Label
    Friend WithEvents txt売上単価T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上単価F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上単価 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level fields start at their defaults until assigned. The flag starts False, the
    ''' Decimal counters start at 0, and the strings, encoding, serializer, text box and XmlData
    ''' references start as Nothing.
    ''' </summary>
    Private mblnDBOpen As Boolean
    Private mstrXml画面定義_File As String

    Dim mdecRec_Cnt As Decimal
    Dim mdecRec_Cnt_M As Decimal
    Dim mdecRec_Cnt_T As Decimal
    Dim mTxtBox As NnsTextBox.NnsTextBox
    Dim mintTag As Integer
    Dim mstrCommand As String
    ''' <summary>
    ''' This field is Public, like mXml画面定義, so code outside the form can read or replace it while
    ''' the form is open.
    ''' </summary>
    Public mudt抽出条件 As 抽出条件

End Class
