' Holds the built-in screen definition for this form and turns a loaded definition into the form's
' working item tables. subXML_NoFile fills every property of mXml画面定義 with a comma-separated
' default row and writes the object to mstrXml画面定義_File as Shift_JIS text. subXml_to_項目Data splits
' those rows on commas and hands each array, with a slot number, to a conversion routine for its
' kind: input item, checkbox, radio group or report header line. It also converts the function-key
' string and passes the free-category and holding-info rows whole to their item objects. mXml画面定義
' must be filled, either by this default routine or elsewhere, before subXml_to_項目Data runs.
Imports GrapeCity.ActiveReports


Partial Public Class FrmH1003FT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every definition property with a fixed default and serializes the whole object to the
    ''' definition file. Values written here are what a later load of that file returns.
    ''' </summary>
    Private Sub subXML_NoFile()

        ' The first row is a legend rather than an item: it names each comma position that the
        ' input-item rows below are aligned to. Index 0 is the Dummy placeholder, followed by
        ' Name, Flag, Key, PosX, PosY, Inde, Tabs, Home, Order, Note, NoteContents, ToTxtFlag,
        ' InitFrom, InitTo, NnsMaxByte, CopyFlag and two memo columns.
        mXml画面定義.Xml名称 = "Dummy,Name               ,Flag,Key,PosX,PosY,Inde,Tabs,Home,Order,Note,NoteContents          ,ToTxtFlag,InitFrom,     InitTo       ,NnsMaxByte,CopyFlag,Memo1                                                    ,Meno2             ,"
        ' The title row keeps zeros in every numeric column and carries the screen title only in
        ' the Memo1 position. subXml_to_項目Data converts it into slot 0.
        mXml画面定義.Xmlタイトル = "Dummy,               ,0000,000,0000,0000,0000,0000,0000,00000,0000,                      ,000000000,0000000000000,0000000000000,0000000000,00000000,顧 客 抽 出                                   ,                  ,"
        ' Worked reading of a row against the legend: label 郵便番号*:, Flag 0001, Key 001, placed at
        ' X 25, Y 50, Inde 2, range 0 to 9999999, NnsMaxByte 8, CopyFlag 1. The Memo1 text states
        ' the same 0–9999999 range to the user.
        mXml画面定義.Xml郵便番号 = "Dummy,郵便番号*:     ,0001,001,0025,0050,0002,0001,0024,00000,0000,郵便番号              ,000000001,0000000000000,0000009999999,0000000008,00000001,郵便番号を設定してください。　０－９９９９９             ,                  ,"
        mXml画面定義.Xml加入店舗 = "Dummy,加入店舗*:     ,0001,002,0025,0090,0003,0001,0003,00000,0002,加入店舗              ,000000001,0000000000000,0000000099999,0000000005,00000000,加入店舗を設定してください。  ０－９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml担当者 = "Dummy,担当者*:         ,0001,003,0025,0130,0004,0001,0014,00000,0002,担当者                ,000000001,0000000000000,9999999999999,0000000013,00000000,担当者を設定してください。  ０－９９９９９               ,                  ,"
        mXml画面定義.Xml地区 = "Dummy,地区*:             ,0001,004,0025,0170,0005,0001,0013,00000,0000,地区                  ,000000001,0000000000000,0000000099999,0000000005,00000001,地区を設定してください。　０－９９９９９                 ,                  ,"
        mXml画面定義.Xmlランク = "Dummy,ランク :         ,0001,005,0025,0210,0006,0001,0000,00000,0000,ランク                ,000000001,0000000000000,0000000000099,0000000002,00000001,ランクを設定してください。　０－９９                     ,                  ,"
        ' Rows labelled 使用禁止 carry Flag 0000 and zero Inde and Tabs, where the enabled rows carry
        ' 0001.
        mXml画面定義.Xml商圏 = "Dummy,使用禁止 :         ,0000,006,0025,0210,0000,0000,0000,00000,0000,商圏　　              ,000000001,0000000000000,0000000000099,0000000002,00000001,商圏を設定してください。　０－９９                       ,                  ,"
        mXml画面定義.Xml抽出リスト = "Dummy,使用禁止ト:  ,0000,007,0025,0230,0000,0000,0000,00000,0000,抽出リスト            ,000000001,0000000000000,0000000000099,0000000002,00000001,抽出リストを設定してください。　０－９９                 ,                  ,"
        mXml画面定義.Xml誕生月 = "Dummy,誕生月 :         ,0001,008,0025,0250,0007,0001,0000,00000,0002,誕生月                ,000000001,0000000000000,0000000000012,0000000002,00000000,誕生月を設定してください。　０－９９                     ,                  ,"
        mXml画面定義.Xml性別 = "Dummy,性別 : 　　　  　  ,0001,009,0025,0270,0008,0001,0000,00000,0000,性別　　　            ,000000001,0000000000000,0000000000009,0000000001,00000001,性別を設定してください。　０－２                         ,                  ,"
        mXml画面定義.Xml結婚 = "Dummy,結婚 : 　　　  　  ,0001,010,0025,0290,0009,0001,0000,00000,0000,結婚　　　            ,000000001,0000000000000,0000000000009,0000000001,00000001,結婚を設定してください。　０－２                         ,                  ,"
        mXml画面定義.Xml職業 = "Dummy,職業 : 　　　  　  ,0001,011,0025,0330,0010,0001,0000,00000,0000,職業　　　            ,000000001,0000000000000,0000000009999,0000000004,00000001,職業を設定してください。　０－９９９９                   ,                  ,"
        mXml画面定義.XmlDM発行 = "Dummy,DM発行 : 　　　  ,0001,012,0510,0010,0013,0001,0000,00000,0000,DM発行　　　          ,000000001,0000000000000,0000000000009,0000000001,00000001,DM発行を設定してください。　０－１                       ,                  ,"
        ' Date rows such as this one use Home 0900, a range of 0 to 99999999 and NnsMaxByte 10,
        ' which leaves two bytes beyond the eight digits.
        mXml画面定義.Xml入会日付 = "Dummy,入会日付*: 　　,0001,013,0025,0350,0011,0001,0900,00000,0000,入会日付　　          ,000000001,0000000000000,0000099999999,0000000010,00000000,入会日付を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml有効日付 = "Dummy,有効日付*: 　　,0001,013,0025,0370,0012,0001,0900,00000,0000,有効日付　　          ,000000001,0000000000000,0000099999999,0000000010,00000000,有効日付を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml集計期間 = "Dummy,使用禁止 : 　  ,0000,014,0510,0050,0000,0000,0900,00000,0000,集計期間　            ,000000001,0000000000000,0000099999999,0000000010,00000001,集計期間を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml最終来店日 = "Dummy,最終来店日*: ,0001,015,0510,0040,0014,0001,0900,00000,0000,最終来店日            ,000000001,0000000000000,0000099999999,0000000010,00000001,最終来店日を設定してください。　０－９９９９９９９９     ,                  ,"
        mXml画面定義.Xml期間買上額 = "Dummy,使用禁止 :   ,0000,016,0510,0090,0000,0000,0000,00000,0000,期間買上額            ,000000001,0000000000000,0009999999999,0000000010,00000001,期間買上額してください。　０－９９９９９９９９９９       ,                  ,"
        ' Free-category rows are the only rows here with Flag 0011. They sit in the right-hand
        ' column at X 510, with Y stepping by 35 from 100. subXml_to_項目Data passes them to the
        ' ItemFreeKbn objects instead of the numbered slots.
        mXml画面定義.Xml自由区分1 = "Dummy,顧客区分1*: 　,0011,017,0510,0100,0016,0001,0000,00000,0000,顧客区分1　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分1を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分2 = "Dummy,顧客区分2*:   ,0011,018,0510,0135,0017,0001,0000,00000,0000,顧客区分2　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分2を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分3 = "Dummy,顧客区分3*:   ,0011,019,0510,0170,0018,0001,0000,00000,0000,顧客区分3　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分3を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分4 = "Dummy,顧客区分4*:   ,0011,021,0510,0205,0019,0001,0000,00000,0000,顧客区分4　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分4を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分5 = "Dummy,顧客区分5*:   ,0011,022,0510,0240,0020,0001,0000,00000,0000,顧客区分5　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分5を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分6 = "Dummy,顧客区分6*:   ,0011,023,0510,0275,0021,0001,0000,00000,0000,顧客区分6　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分6を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分7 = "Dummy,顧客区分7*:   ,0011,023,0510,0310,0022,0001,0000,00000,0000,顧客区分7　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分6を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml企画No = "Dummy,ｷｬﾝﾍﾟｰﾝ情報 :    ,0001,023,0510,0355,0023,0001,0000,00000,0000,ｷｬﾝﾍﾟｰﾝ情報　           ,000000001,0000000000000,0000000999999,0000000006,00000001,ｷｬﾝﾍﾟｰﾝ情報を設定してください。　０－９９９９              ,                  ,"
        ' Holding-info rows share X 510, range 0 to 999999999999 and NnsMaxByte 12. Y steps by 20,
        ' from 10 for row 1 to 310 for row 16, and Inde runs from 32 to 47.
        mXml画面定義.Xml保有情報1 = "Dummy,保有情報1 : 　,0001,017,0510,0010,0032,0001,0000,00000,0000,保有情報1　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報1を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報2 = "Dummy,保有情報2 : 　,0001,017,0510,0030,0033,0001,0000,00000,0000,保有情報2　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報2を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報3 = "Dummy,保有情報3 : 　,0001,017,0510,0050,0034,0001,0000,00000,0000,保有情報3　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報3を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報4 = "Dummy,保有情報4 : 　,0001,017,0510,0070,0035,0001,0000,00000,0000,保有情報4　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報4を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報5 = "Dummy,保有情報5 : 　,0001,017,0510,0090,0036,0001,0000,00000,0000,保有情報5　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報5を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報6 = "Dummy,保有情報6 : 　,0001,017,0510,0110,0037,0001,0000,00000,0000,保有情報6　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報6を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報7 = "Dummy,保有情報7 : 　,0001,017,0510,0130,0038,0001,0000,00000,0000,保有情報7　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報7を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報8 = "Dummy,保有情報8 : 　,0001,017,0510,0150,0039,0001,0000,00000,0000,保有情報8　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報8を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報9 = "Dummy,保有情報9 : 　,0001,017,0510,0170,0040,0001,0000,00000,0000,保有情報9　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報9を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報10 = "Dummy,保有情報10 : 　,0001,017,0510,0190,0041,0001,0000,00000,0000,保有情報10　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報10を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報11 = "Dummy,保有情報11 : 　,0001,017,0510,0210,0042,0001,0000,00000,0000,保有情報11　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報11を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報12 = "Dummy,保有情報12 : 　,0001,017,0510,0230,0043,0001,0000,00000,0000,保有情報12　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報12を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報13 = "Dummy,保有情報13 : 　,0001,017,0510,0250,0044,0001,0000,00000,0000,保有情報13　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報13を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報14 = "Dummy,保有情報14 : 　,0001,017,0510,0270,0045,0001,0000,00000,0000,保有情報14　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報14を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報15 = "Dummy,保有情報15 : 　,0001,017,0510,0290,0046,0001,0000,00000,0000,保有情報15　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報15を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml保有情報16 = "Dummy,保有情報16 : 　,0001,017,0510,0310,0047,0001,0000,00000,0000,保有情報16　           ,000000001,0000000000000,0999999999999,0000000012,00000001,保有情報16を設定してください。　０－９９９９              ,                  ,"
        ' Sales-side rows use X 25 on the left and are converted into slots 23 to 35 by
        ' subXml_to_項目Data.
        mXml画面定義.Xml売上日付 = "Dummy,売上日付 :     ,0001,024,0025,0010,0024,0001,0900,00000,0000,売上日付              ,000000001,0000000000000,0000099999999,0000000010,00000001,売上日付を設定してください。　０－９９９９９９９９     ,                  ,"
        mXml画面定義.Xml売上店舗 = "Dummy,売上店舗*:     ,0001,025,0025,0050,0025,0001,0003,00000,0000,売上店舗              ,000000001,0000000000000,0000000099999,0000000005,00000000,売上店舗を設定してください。  ０－９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上部門 = "Dummy,売上部門*:     ,0001,026,0025,0090,0026,0001,0005,00000,0000,売上部門              ,000000001,0000000000000,0000000009999,0000000004,00000000,売上部門を設定してください。  ０－９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上商品 = "Dummy,売上商品 :     ,0001,027,0025,0170,0028,0001,0000,00000,0000,売上商品              ,000000000,0000000000000,0000000099999,0000000013,00000000,売上商品を設定してください。  ０－９９９９９９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上金額 = "Dummy,売上金額 :     ,0001,028,0025,0280,0030,0001,0000,00000,0000,売上金額              ,000000001,0000000000000,0000099999999,0000000008,00000000,売上金額を設定してください。  ０－９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上回数 = "Dummy,売上回数 :     ,0001,030,0025,0300,0031,0001,0000,00000,0000,売上回数              ,000000001,0000000000000,0000099999999,0000000008,00000000,売上回数を設定してください。  ０－９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml顧客番号 = "Dummy,顧客番号 :     ,0001,031,0025,0010,0001,0001,0000,00000,0000,顧客番号              ,000000001,0000000000000,9999999999999,0000000013,00000000,顧客番号を設定してください。  ０－９９９９９９９９９９９９９        ,                  ,                  ,"
        ' 売上品番 is the only row whose range is not numeric: InitFrom is empty, InitTo is a run of
        ' letters, and NnsMaxByte is 15.
        mXml画面定義.Xml売上品番 = "Dummy,売上品番 :     ,0001,032,0025,0130,0027,0001,0000,00000,0000,売上品番              ,000000001,,zzzzzzzzzzzzzzz,0000000015,00000000,売上品番を設定してください。  　　       ,                  ,                  ,"
        mXml画面定義.Xmlポイント = "Dummy,ポイント :     ,0001,029,0510,0070,0015,0001,0000,00000,0000,ポイント              ,000000001,0000000000000,0000099999999,0000000008,00000000,ポイントを設定してください。  ０－９９９９９９９９             ,                  ,                  ,"
        ' 発行店舗 has Flag 0000 and Inde 0099 although its label is not 使用禁止.
        mXml画面定義.Xml発行店舗 = "Dummy,発行店舗*: 　　,0000,033,0510,0370,0099,0001,0003,00000,0000,発行店舗　　          ,000000000,0000000000000,0000000099999,0000000005,00000000,発行店舗を設定してください。　０－９９９９９　　　       ,                  ,"
        mXml画面定義.Xml売上単価 = "Dummy,売上単価 ：    ,0001,034,0025,0210,0029,0001,0999,00000,0000,売上単価              ,000000001,0000000000000,0000009999999,0000000007,00000000,売上単価を設定してください。  ０－９９９９９９９             ,                  ,                  ,"
        ' Checkbox and radio rows follow a different layout from the items. They hold a label, a
        ' flag, a group caption and four numbers, then six option groups. Each group is a flag,
        ' two numbers and a caption, and the row ends with three empty fields.
        mXml画面定義.Xmlチェック1 = "使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NoyUse  ,,,"
        mXml画面定義.Xmlチェック2 = "使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        ' The only group here with option flags set to 1 is this radio group. Its three enabled
        ' options are captioned 顧客・売上 両対象, 顧客のみ 対象 and 売上のみ 対象; the remaining three groups are
        ' zero and NotUse.
        mXml画面定義.Xmlラジオ1 = "　Use     ,1,対象範囲,025,105,963,050,1,500,021,顧客・売上 両対象,1,100,021,顧客のみ 対象,1,300,021,売上のみ 対象,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        mXml画面定義.Xmlラジオ2 = "　使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        mXml画面定義.Xmlラジオ3 = "　使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        ' Report header lines A to D follow Dummy at index 0 with column captions. Lines B to D
        ' leave blanks in positions that have no caption on that line. Each line is converted
        ' separately as header rows 1 to 4.
        mXml画面定義.Xml帳票ヘッダーA = "Dummy,顧客番号  ,顧客名    ,性別      ,電話番号  ,ランク    ,地区      ,最終来店日,買上金額  ,ポイント      ,郵便番号      ,住所１    ,カナ名,保1,保2,保3,保4,保5,保6,保7,保8,保9,保10,保11,保12,保13,保14,保15,保16,住所２,買上回数,,,,"
        mXml画面定義.Xml帳票ヘッダーB = "Dummy,          ,顧客氏名  ,結婚      ,入会日付  ,担当      ,連絡先    ,電話番号  ,郵便番号  ,連絡先住所－１,連絡先住所－２,職業      ,DM送付    ,売掛管理    ,締日      ,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーC = "Dummy,          ,抽出リスト,誕生月    ,          ,          ,          ,          ,          ,              ,              ,          ,集計期間  ,期間買上金額,最終来店日,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーD = "Dummy,          ,          ,          ,          ,          ,          ,          ,          ,              ,              ,          ,          ,            ,          ,,,,,,,,,,,,,,,,,,"
        ' subXml_to_項目Data copies the printer setting into gstrPrinterNm without parsing it.
        mXml画面定義.Xmlプリンター = ""

        ' False opens the file for overwrite rather than append, and Shift_JIS sets the encoding
        ' of the Japanese text that is written.
        Dim sw As New System.IO.StreamWriter(mstrXml画面定義_File, False, Shift_JIS)
        'シリアル化し、XMLファイルに保存する
        serializer.Serialize(sw, mXml画面定義)
        'ファイルを閉じる
        sw.Close()

    End Sub
    ''' <summary>
    ''' Converts each definition row into its target slot. Slot numbers do not follow property
    ''' order: for example 有効日付 goes to 29, 集計期間 to 14, 売上金額 to 27, ポイント to 28 and 売上回数 to 30. Every
    ''' split array keeps the Dummy column at index 0.
    ''' </summary>
    Private Sub subXml_to_項目Data()

        '項目定義CSVをgudt項目Dataへ変換
        Dim sitm As String()
        '項目Data(0)
        gudt項目Data(0).mintHome = 14
        ' Split keeps empty fields, so a trailing comma yields an empty last element. For example,
        ' "a,b," gives three elements, the last being empty.
        sitm = Split(mXml画面定義.Xmlタイトル, ",")
        sub各項目定義変換処理(sitm, 0)

        '項目Data(1)
        sitm = Split(mXml画面定義.Xml郵便番号, ",")
        sub各項目定義変換処理(sitm, 1)

        '項目Data(2)
        sitm = Split(mXml画面定義.Xml加入店舗, ",")
        sub各項目定義変換処理(sitm, 2)

        '項目Data(3)
        sitm = Split(mXml画面定義.Xml担当者, ",")
        sub各項目定義変換処理(sitm, 3)

        '項目Data(4)
        sitm = Split(mXml画面定義.Xml地区, ",")
        sub各項目定義変換処理(sitm, 4)

        '項目Data(5)
        sitm = Split(mXml画面定義.Xmlランク, ",")
        sub各項目定義変換処理(sitm, 5)

        '項目Data(6)
        sitm = Split(mXml画面定義.Xml商圏, ",")
        sub各項目定義変換処理(sitm, 6)

        '項目Data(7)
        sitm = Split(mXml画面定義.Xml抽出リスト, ",")
        sub各項目定義変換処理(sitm, 7)

        '項目Data(8)
        sitm = Split(mXml画面定義.Xml誕生月, ",")
        sub各項目定義変換処理(sitm, 8)

        '項目Data(23)
        sitm = Split(mXml画面定義.Xml売上日付, ",")
        sub各項目定義変換処理(sitm, 23)

        '項目Data(24)
        sitm = Split(mXml画面定義.Xml売上店舗, ",")
        sub各項目定義変換処理(sitm, 24)

        '項目Data(25)
        sitm = Split(mXml画面定義.Xml売上部門, ",")
        sub各項目定義変換処理(sitm, 25)

        '項目Data(26)
        sitm = Split(mXml画面定義.Xml売上商品, ",")
        sub各項目定義変換処理(sitm, 26)

        '項目Data(27)
        sitm = Split(mXml画面定義.Xml売上金額, ",")
        sub各項目定義変換処理(sitm, 27)

        '項目Data(30)
        sitm = Split(mXml画面定義.Xml売上回数, ",")
        sub各項目定義変換処理(sitm, 30)

        '項目Data(32)　売上品番
        If mXml画面定義.Xml売上品番 = Nothing Then
            ' Slot 32 gets Flag 0 when 売上品番 has no value. The other optional rows (顧客番号, 発行店舗,
            ' 売上単価) simply leave their slot unchanged.
            gudt項目Data(32).mintFlag = 0
        Else
            sitm = Split(mXml画面定義.Xml売上品番, ",")
            sub各項目定義変換処理(sitm, 32)
        End If

        '項目Data(31)　顧客番号
        If mXml画面定義.Xml顧客番号 = Nothing Then
        Else
            ' Slot 31 is filled only when 顧客番号 holds text; otherwise it keeps whatever it held
            ' before this call.
            sitm = Split(mXml画面定義.Xml顧客番号, ",")
            sub各項目定義変換処理(sitm, 31)
        End If

        '項目Data(33)　発行店舗
        If mXml画面定義.Xml発行店舗 = Nothing Then
        Else
            ' Slot 33 is written only when 発行店舗 holds text.
            sitm = Split(mXml画面定義.Xml発行店舗, ",")
            sub各項目定義変換処理(sitm, 33)
        End If

        '項目Data(9)
        sitm = Split(mXml画面定義.Xml性別, ",")
        sub各項目定義変換処理(sitm, 9)

        '項目Data(10)
        sitm = Split(mXml画面定義.Xml結婚, ",")
        sub各項目定義変換処理(sitm, 10)

        '項目Data(11)
        sitm = Split(mXml画面定義.Xml職業, ",")
        sub各項目定義変換処理(sitm, 11)

        '項目Data(12)
        sitm = Split(mXml画面定義.XmlDM発行, ",")
        sub各項目定義変換処理(sitm, 12)

        '項目Data(13)
        sitm = Split(mXml画面定義.Xml入会日付, ",")
        sub各項目定義変換処理(sitm, 13)
        '項目Data(29)
        sitm = Split(mXml画面定義.Xml有効日付, ",")
        sub各項目定義変換処理(sitm, 29)
        '集計期間
        sitm = Split(mXml画面定義.Xml集計期間, ",")
        ' 集計期間 fills slot 14, between 入会日付 in 13 and 最終来店日 in 15. 有効日付 goes to slot 29.
        sub各項目定義変換処理(sitm, 14)

        '項目Data(15)
        sitm = Split(mXml画面定義.Xml最終来店日, ",")
        sub各項目定義変換処理(sitm, 15)
        '期間買上額
        sitm = Split(mXml画面定義.Xml期間買上額, ",")
        sub各項目定義変換処理(sitm, 16)

        '項目Data(35)　売上単価
        If mXml画面定義.Xml売上単価 = Nothing Then
        Else
            ' Slot 35 is written only when 売上単価 holds text, under the same Nothing-or-empty test
            ' as the rows above.
            sitm = Split(mXml画面定義.Xml売上単価, ",")
            sub各項目定義変換処理(sitm, 35)
        End If
        '項目Data(28)
        sitm = Split(mXml画面定義.Xmlポイント, ",")
        sub各項目定義変換処理(sitm, 28)
        'チェックボックス定義data(1)
        sitm = Split(mXml画面定義.Xmlチェック1, ",")
        ' Checkbox and radio definitions are numbered from 1, not 0.
        subチェックボックス定義変換処理(sitm, 1)
        'チェックボックス定義data(2)
        sitm = Split(mXml画面定義.Xmlチェック2, ",")
        subチェックボックス定義変換処理(sitm, 2)
        'ラジオボタン定義
        'ラジオボタン定義data(1)
        sitm = Split(mXml画面定義.Xmlラジオ1, ",")
        subラジオボックス定義変換処理(sitm, 1)
        'ラジオボタン定義data(2)
        sitm = Split(mXml画面定義.Xmlラジオ2, ",")
        subラジオボックス定義変換処理(sitm, 2)
        'ラジオボタン定義data(3)
        sitm = Split(mXml画面定義.Xmlラジオ3, ",")
        subラジオボックス定義変換処理(sitm, 3)
        '帳票ヘッダー行定義
        '１行目
        sitm = Split(mXml画面定義.Xml帳票ヘッダーA, ",")
        ' Header lines are numbered from 1 to 4, matching rows A to D.
        sub帳票ヘッダー項目定義変換処理(sitm, 1)
        '２行目
        sitm = Split(mXml画面定義.Xml帳票ヘッダーB, ",")
        sub帳票ヘッダー項目定義変換処理(sitm, 2)
        '３行目
        sitm = Split(mXml画面定義.Xml帳票ヘッダーC, ",")
        sub帳票ヘッダー項目定義変換処理(sitm, 3)
        '４行目
        sitm = Split(mXml画面定義.Xml帳票ヘッダーD, ",")
        sub帳票ヘッダー項目定義変換処理(sitm, 4)
        'プリンター
        gstrPrinterNm = mXml画面定義.Xmlプリンター

        Dim strCmd() As String
        ' Function-key definitions come from mstrCommand rather than from mXml画面定義, but they are
        ' split on commas in the same way before conversion.
        strCmd = Split(mstrCommand, ",")
        'ファンクション定義gaud_Command
        Call subCommand項目定義変換処理(strCmd)

        ' Free-category, campaign and holding-info rows are passed whole and unsplit. Each item
        ' object's setCsvToItemInfo receives the full comma-separated text.
        Call ItemFreeKbn1.setCsvToItemInfo(mXml画面定義.Xml自由区分1)
        Call ItemFreeKbn2.setCsvToItemInfo(mXml画面定義.Xml自由区分2)
        Call ItemFreeKbn3.setCsvToItemInfo(mXml画面定義.Xml自由区分3)
        Call ItemFreeKbn4.setCsvToItemInfo(mXml画面定義.Xml自由区分4)
        Call ItemFreeKbn5.setCsvToItemInfo(mXml画面定義.Xml自由区分5)
        Call ItemFreeKbn6.setCsvToItemInfo(mXml画面定義.Xml自由区分6)
        Call ItemFreeKbn7.setCsvToItemInfo(mXml画面定義.Xml自由区分7)
        Call ItemKikaku.setCsvToItemInfo(mXml画面定義.Xml企画No)
        ' The sixteen holding-info rows go to ItemHoyu1 to ItemHoyu16 in matching order, so row n
        ' feeds object n.
        Call ItemHoyu1.setCsvToItemInfo(mXml画面定義.Xml保有情報1)
        Call ItemHoyu2.setCsvToItemInfo(mXml画面定義.Xml保有情報2)
        Call ItemHoyu3.setCsvToItemInfo(mXml画面定義.Xml保有情報3)
        Call ItemHoyu4.setCsvToItemInfo(mXml画面定義.Xml保有情報4)
        Call ItemHoyu5.setCsvToItemInfo(mXml画面定義.Xml保有情報5)
        Call ItemHoyu6.setCsvToItemInfo(mXml画面定義.Xml保有情報6)
        Call ItemHoyu7.setCsvToItemInfo(mXml画面定義.Xml保有情報7)
        Call ItemHoyu8.setCsvToItemInfo(mXml画面定義.Xml保有情報8)
        Call ItemHoyu9.setCsvToItemInfo(mXml画面定義.Xml保有情報9)
        Call ItemHoyu10.setCsvToItemInfo(mXml画面定義.Xml保有情報10)
        Call ItemHoyu11.setCsvToItemInfo(mXml画面定義.Xml保有情報11)
        Call ItemHoyu12.setCsvToItemInfo(mXml画面定義.Xml保有情報12)
        Call ItemHoyu13.setCsvToItemInfo(mXml画面定義.Xml保有情報13)
        Call ItemHoyu14.setCsvToItemInfo(mXml画面定義.Xml保有情報14)
        Call ItemHoyu15.setCsvToItemInfo(mXml画面定義.Xml保有情報15)
        Call ItemHoyu16.setCsvToItemInfo(mXml画面定義.Xml保有情報16)

    End Sub
End Class
