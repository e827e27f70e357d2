Imports System.Text
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is a Friend WithEvents field. Friend lets any code in the same assembly
    ''' reach it. WithEvents turns the field into a property, so assigning a new instance moves
    ''' Handles-clause handlers from the old control to the new one, and setting it to Nothing
    ''' leaves them unattached.
    ''' </summary>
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
    ''' <summary>
    ''' rbnTaxI and rbnTaxO are mutually exclusive only if they share one parent container and keep
    ''' AutoCheck on. Declaring them next to GrpBoxTax does not place them in it; that depends on
    ''' the Parent each control is given.
    ''' </summary>
    Friend WithEvents GrpBoxTax As System.Windows.Forms.GroupBox
    Friend WithEvents rbnTaxI As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTaxO As System.Windows.Forms.RadioButton
    Friend WithEvents lbl売上単価から As System.Windows.Forms.Label
    ''' <summary>
    ''' Most conditions follow one naming pattern: an F field and a T field with the same stem, a
    ''' label with that stem plus から, and a label with the bare stem. Keeping the stems matched
    ''' makes each set easy to find when a condition is added or removed.
    ''' </summary>
    Friend WithEvents txt売上単価T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上単価F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上単価 As System.Windows.Forms.Label
    ''' <summary>
    ''' rbn売上のみ is declared further down, apart from rbn顧客のみ and rbn全対象. Whether it joins their
    ''' exclusive group depends only on which container it is added to, not on where it is declared.
    ''' </summary>
    Friend WithEvents gbx対象範囲 As System.Windows.Forms.GroupBox
    Friend WithEvents rbn顧客のみ As System.Windows.Forms.RadioButton
    Friend WithEvents rbn全対象 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl郵便番号 As System.Windows.Forms.Label
    Friend WithEvents lblDM発行 As System.Windows.Forms.Label
    ''' <summary>
    ''' The 郵便番号 and DM発行 boxes are WelvolorTextBox.WelvolorTextBox, while the other conditions use
    ''' NnsTextBox.NnsTextBox. A reference typed NnsTextBox, such as mTxtBox, can take these four
    ''' only if WelvolorTextBox converts to NnsTextBox.
    ''' </summary>
    Friend WithEvents txt郵便番号F As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents txt郵便番号T As WelvolorTextBox.WelvolorTextBox
    ''' <summary>
    ''' A text box and a combo box with the same stem and suffix, such as txt郵便番号F and cbo郵便番号F, are
    ''' separate controls. Any agreement between their values comes from code, not from these
    ''' declarations.
    ''' </summary>
    Friend WithEvents cbo郵便番号F As System.Windows.Forms.ComboBox
    Friend WithEvents lbl郵便番号から As System.Windows.Forms.Label
    Friend WithEvents cbo郵便番号T As System.Windows.Forms.ComboBox
    Friend WithEvents txtDM発行F As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents txtDM発行T As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lblDM発行から As System.Windows.Forms.Label
    Friend WithEvents lblDM発行Note As System.Windows.Forms.Label
    Friend WithEvents lbl郵便番号F As System.Windows.Forms.Label
    Friend WithEvents lbl郵便番号T As System.Windows.Forms.Label

    ''' <summary>
    ''' The namespaces cntHaedPanel and cntFkeyPanel must be written exactly as spelled here for
    ''' these two types to resolve.
    ''' </summary>
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label1 keeps a default-style name, so a search by purpose will not find it. Its role shows
    ''' only in its properties and in the code that uses it.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl抽出顧客 As System.Windows.Forms.Label
    Friend WithEvents rbn売上のみ As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Controls on the unselected TabPage still exist and keep their values. Conditions entered on
    ''' Tab顧客選択 and on Tab売上選択 can both be read whichever page is showing.
    ''' </summary>
    Friend WithEvents Tab選択 As System.Windows.Forms.TabControl
    Friend WithEvents Tab顧客選択 As System.Windows.Forms.TabPage
    Friend WithEvents Tab売上選択 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' 結婚, 性別 and DM発行 each have a Note label, and each of the three is declared with text boxes
    ''' but no combo boxes.
    ''' </summary>
    Friend WithEvents lbl結婚Note As System.Windows.Forms.Label
    Friend WithEvents lbl性別Note As System.Windows.Forms.Label
    Friend WithEvents lbl期間買上額から As System.Windows.Forms.Label
    Friend WithEvents lbl最終来店日から As System.Windows.Forms.Label
    Friend WithEvents lbl集計期間から As System.Windows.Forms.Label
    Friend WithEvents lblランクから As System.Windows.Forms.Label
    Friend WithEvents lbl地区から As System.Windows.Forms.Label
    Friend WithEvents lbl職業から As System.Windows.Forms.Label
    Friend WithEvents lbl結婚から As System.Windows.Forms.Label
    Friend WithEvents lbl性別から As System.Windows.Forms.Label
    Friend WithEvents lbl入会日付から As System.Windows.Forms.Label
    Friend WithEvents lbl誕生月から As System.Windows.Forms.Label
    Friend WithEvents lbl抽出リストから As System.Windows.Forms.Label
    Friend WithEvents lbl商圏から As System.Windows.Forms.Label
    Friend WithEvents lbl担当者から As System.Windows.Forms.Label
    Friend WithEvents lbl加入店舗から As System.Windows.Forms.Label
    ''' <summary>
    ''' Each cbo field is a plain ComboBox. While nothing is chosen, its SelectedIndex is -1 and its
    ''' SelectedItem is Nothing, so code reading these fields must allow for an empty choice.
    ''' </summary>
    Friend WithEvents cbo最終来店日T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo最終来店日F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo集計期間T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo集計期間F As System.Windows.Forms.ComboBox
    Friend WithEvents cboランクT As System.Windows.Forms.ComboBox
    Friend WithEvents cboランクF As System.Windows.Forms.ComboBox
    Friend WithEvents cbo地区T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo地区F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo職業T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo職業F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo入会日付T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo入会日付F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo抽出リストT As System.Windows.Forms.ComboBox
    Friend WithEvents cbo抽出リストF As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商圏T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商圏F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo加入店舗T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo加入店舗F As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' 期間買上額, 誕生月, 売上金額, 売上単価, ポイント, 売上回数 and 顧客 have only paired NnsTextBox fields. They have no
    ''' combo box and no F or T label.
    ''' </summary>
    Friend WithEvents txt期間買上額T As NnsTextBox.NnsTextBox
    Friend WithEvents txt期間買上額F As NnsTextBox.NnsTextBox
    Friend WithEvents txt最終来店日T As NnsTextBox.NnsTextBox
    Friend WithEvents txt最終来店日F As NnsTextBox.NnsTextBox
    Friend WithEvents txt集計期間T As NnsTextBox.NnsTextBox
    Friend WithEvents txt集計期間F As NnsTextBox.NnsTextBox
    Friend WithEvents txt結婚T As NnsTextBox.NnsTextBox
    Friend WithEvents txtランクT As NnsTextBox.NnsTextBox
    Friend WithEvents txtランクF As NnsTextBox.NnsTextBox
    Friend WithEvents txt地区T As NnsTextBox.NnsTextBox
    Friend WithEvents txt地区F As NnsTextBox.NnsTextBox
    Friend WithEvents txt職業T As NnsTextBox.NnsTextBox
    Friend WithEvents txt職業F As NnsTextBox.NnsTextBox
    Friend WithEvents txt結婚F As NnsTextBox.NnsTextBox
    Friend WithEvents txt性別T As NnsTextBox.NnsTextBox
    Friend WithEvents txt性別F As NnsTextBox.NnsTextBox
    Friend WithEvents txt入会日付T As NnsTextBox.NnsTextBox
    Friend WithEvents txt入会日付F As NnsTextBox.NnsTextBox
    Friend WithEvents txt誕生月T As NnsTextBox.NnsTextBox
    Friend WithEvents txt誕生月F As NnsTextBox.NnsTextBox
    Friend WithEvents txt抽出リストT As NnsTextBox.NnsTextBox
    Friend WithEvents txt抽出リストF As NnsTextBox.NnsTextBox
    Friend WithEvents txt商圏T As NnsTextBox.NnsTextBox
    Friend WithEvents txt商圏F As NnsTextBox.NnsTextBox
    Friend WithEvents txt担当者T As NnsTextBox.NnsTextBox
    Friend WithEvents txt担当者F As NnsTextBox.NnsTextBox
    Friend WithEvents txt加入店舗T As NnsTextBox.NnsTextBox
    Friend WithEvents txt加入店舗F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl期間買上額 As System.Windows.Forms.Label
    Friend WithEvents lbl最終来店日 As System.Windows.Forms.Label
    Friend WithEvents lbl集計期間 As System.Windows.Forms.Label
    Friend WithEvents lblランク As System.Windows.Forms.Label
    Friend WithEvents lbl地区 As System.Windows.Forms.Label
    Friend WithEvents lbl職業 As System.Windows.Forms.Label
    Friend WithEvents lbl結婚 As System.Windows.Forms.Label
    Friend WithEvents lbl性別 As System.Windows.Forms.Label
    Friend WithEvents lbl入会日付 As System.Windows.Forms.Label
    Friend WithEvents lbl誕生月 As System.Windows.Forms.Label
    Friend WithEvents lbl抽出リスト As System.Windows.Forms.Label
    Friend WithEvents lbl商圏 As System.Windows.Forms.Label
    Friend WithEvents lbl担当者 As System.Windows.Forms.Label
    Friend WithEvents lbl加入店舗 As System.Windows.Forms.Label
    ''' <summary>
    ''' Separate F and T labels exist only for 加入店舗, 担当者, 地区, ランク, 商圏, 抽出リスト, 職業, 売上店舗, 売上部門, 売上商品,
    ''' 売上品番 and 郵便番号. No other condition has them.
    ''' </summary>
    Friend WithEvents lbl加入店舗F As System.Windows.Forms.Label
    Friend WithEvents lbl加入店舗T As System.Windows.Forms.Label
    Friend WithEvents lbl担当者F As System.Windows.Forms.Label
    Friend WithEvents lbl担当者T As System.Windows.Forms.Label
    Friend WithEvents lbl地区F As System.Windows.Forms.Label
    Friend WithEvents lbl地区T As System.Windows.Forms.Label
    Friend WithEvents lblランクF As System.Windows.Forms.Label
    Friend WithEvents lblランクT As System.Windows.Forms.Label
    Friend WithEvents lbl商圏F As System.Windows.Forms.Label
    Friend WithEvents lbl商圏T As System.Windows.Forms.Label
    Friend WithEvents lbl抽出リストF As System.Windows.Forms.Label
    Friend WithEvents lbl抽出リストT As System.Windows.Forms.Label
    Friend WithEvents lbl職業F As System.Windows.Forms.Label
    Friend WithEvents lbl職業T As System.Windows.Forms.Label
    Friend WithEvents lbl売上日付から As System.Windows.Forms.Label
    Friend WithEvents cbo売上日付T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo売上日付F As System.Windows.Forms.ComboBox
    Friend WithEvents txt売上日付T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上日付F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上日付 As System.Windows.Forms.Label
    Friend WithEvents lbl売上店舗から As System.Windows.Forms.Label
    Friend WithEvents cbo売上店舗T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo売上店舗F As System.Windows.Forms.ComboBox
    Friend WithEvents txt売上店舗T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上店舗F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上店舗 As System.Windows.Forms.Label
    Friend WithEvents lbl売上店舗F As System.Windows.Forms.Label
    Friend WithEvents lbl売上店舗T As System.Windows.Forms.Label
    Friend WithEvents lbl売上部門から As System.Windows.Forms.Label
    Friend WithEvents cbo売上部門T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo売上部門F As System.Windows.Forms.ComboBox
    Friend WithEvents txt売上部門T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上部門F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上部門 As System.Windows.Forms.Label
    Friend WithEvents lbl売上部門F As System.Windows.Forms.Label
    Friend WithEvents lbl売上部門T As System.Windows.Forms.Label
    Friend WithEvents lbl売上金額から As System.Windows.Forms.Label
    Friend WithEvents txt売上金額T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上金額F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上金額 As System.Windows.Forms.Label
    Friend WithEvents lbl売上商品から As System.Windows.Forms.Label
    Friend WithEvents cbo売上商品T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo売上商品F As System.Windows.Forms.ComboBox
    Friend WithEvents txt売上商品T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上商品F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上商品 As System.Windows.Forms.Label
    Friend WithEvents lbl売上商品F As System.Windows.Forms.Label
    Friend WithEvents lbl売上商品T As System.Windows.Forms.Label
    Friend WithEvents lblポイントから As System.Windows.Forms.Label
    Friend WithEvents txtポイントT As NnsTextBox.NnsTextBox
    Friend WithEvents txtポイントF As NnsTextBox.NnsTextBox
    Friend WithEvents lblポイント As System.Windows.Forms.Label
    Friend WithEvents lbl有効日付から As System.Windows.Forms.Label
    Friend WithEvents cbo有効日付T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo有効日付F As System.Windows.Forms.ComboBox
    Friend WithEvents txt有効日付T As NnsTextBox.NnsTextBox
    Friend WithEvents txt有効日付F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl有効日付 As System.Windows.Forms.Label
    Friend WithEvents lbl売上回数から As System.Windows.Forms.Label
    Friend WithEvents txt売上回数T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上回数F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上回数 As System.Windows.Forms.Label
    ''' <summary>
    ''' btn売上部門 is the only Button declared among these fields.
    ''' </summary>
    Friend WithEvents btn売上部門 As System.Windows.Forms.Button
    Friend WithEvents lbl顧客から As System.Windows.Forms.Label
    Friend WithEvents txt顧客T As NnsTextBox.NnsTextBox
    Friend WithEvents txt顧客F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl顧客 As System.Windows.Forms.Label
    Friend WithEvents txt売上品番T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上品番F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上品番から As System.Windows.Forms.Label
    Friend WithEvents lbl売上品番 As System.Windows.Forms.Label
    Friend WithEvents lbl売上品番F As System.Windows.Forms.Label
    Friend WithEvents lbl売上品番T As System.Windows.Forms.Label
    ''' <summary>
    ''' 発行店舗 has a single text box, combo box and label with no F and T variants, so it holds one
    ''' value rather than a pair.
    ''' </summary>
    Friend WithEvents lbl発行店舗名 As System.Windows.Forms.Label
    Friend WithEvents txt発行店舗 As NnsTextBox.NnsTextBox
    Friend WithEvents cbo発行店舗 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl発行店舗 As System.Windows.Forms.Label
    ''' <summary>
    ''' The same container rule applies to RbnUri1 and RbnUri2: they exclude each other only through
    ''' a shared parent such as GroupBox1.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbnUri2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbnUri1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' ItemFreeKbn1 to ItemFreeKbn7 and ItemKikaku share the ItemControl type with the ItemHoyu
    ''' fields, so a type test for ItemControl matches all of them.
    ''' </summary>
    Friend WithEvents ItemFreeKbn1 As ItemControl
    Friend WithEvents ItemKikaku As ItemControl
    Friend WithEvents ItemFreeKbn7 As ItemControl
    Friend WithEvents ItemFreeKbn6 As ItemControl
    Friend WithEvents ItemFreeKbn5 As ItemControl
    Friend WithEvents ItemFreeKbn4 As ItemControl
    Friend WithEvents ItemFreeKbn3 As ItemControl
    Friend WithEvents ItemFreeKbn2 As ItemControl
    ''' <summary>
    ''' ItemHoyu1 to ItemHoyu16 are split into two blocks and declared out of numeric order. A
    ''' field's place in the class alone does not set where its control appears or its tab order.
    ''' </summary>
    Friend WithEvents ItemHoyu16 As ItemControl
    Friend WithEvents ItemHoyu15 As ItemControl
    Friend WithEvents ItemHoyu8 As ItemControl
    Friend WithEvents ItemHoyu12 As ItemControl
    Friend WithEvents ItemHoyu7 As ItemControl
    Friend WithEvents ItemHoyu14 As ItemControl

    ''' <summary>
    ''' Class-level fields start at their defaults until assigned. The flag starts False, the
    ''' Decimal counters start at 0, and the strings, encoding, serializer, text box and XmlData
    ''' references start as Nothing.
    ''' </summary>
    Private mblnDBOpen As Boolean
    Private mstrXml画面定義_File As String

    ''' <summary>
    ''' Dim at class level declares Private fields. These three counters are visible to every part
    ''' of the partial class FrmH1003FT but not outside it. As Decimal they can count well past
    ''' Integer's limit of 2,147,483,647 without overflow.
    ''' </summary>
    Dim mdecRec_Cnt As Decimal
    Dim mdecRec_Cnt_M As Decimal
    Dim mdecRec_Cnt_T As Decimal
    ''' <summary>
    ''' mTxtBox holds one NnsTextBox reference at a time and is not WithEvents, so pointing it at a
    ''' control attaches no handlers. It can refer to any of the NnsTextBox fields above but not to
    ''' a ComboBox field.
    ''' </summary>
    Dim mTxtBox As NnsTextBox.NnsTextBox
    ''' <summary>
    ''' mintTag is an Integer and starts at 0, so a 0 read from it cannot by itself be told apart
    ''' from a 0 that was assigned.
    ''' </summary>
    Dim mintTag As Integer
    ''' <summary>
    ''' mstrCommand is Private despite using Dim, like the other Dim fields here, and holds Nothing
    ''' until a value is assigned.
    ''' </summary>
    Dim mstrCommand As String
    ''' <summary>
    ''' This field is Public, like mXml画面定義, so code outside the form can read or replace it while
    ''' the form is open.
    ''' </summary>
    Public mudt抽出条件 As 抽出条件

End Class
