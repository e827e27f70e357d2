' Stands in for the company's screen header panel, cntHaedPanel.cntHeadPanel, and for
' cntHaedPanel86.cntHeadPanel86, which is the same control under its other name: it shows
' mcntHP_NAME(0) the screen title, (1) the program id, (2) the version, (3)-(8) three label/value
' pairs (store, terminal, staff code) and (9) the staff name.
Namespace cntHaedPanel

    Public Class cntHeadPanel
        Inherits UserControl

        ''' <summary>表示内容 (0 タイトル, 1 プログラムID, 2 バージョン, 3-8 見出しと値, 9 担当者名)</summary>
        Public mcntHP_NAME(9) As String

        Private mlblName(9) As Label

        Public Sub New()
            SuspendLayout()
            TabStop = False
            For intI As Integer = 0 To 9
                mlblName(intI) = New Label
                mlblName(intI).TextAlign = ContentAlignment.MiddleLeft
                Controls.Add(mlblName(intI))
            Next
            mlblName(0).TextAlign = ContentAlignment.MiddleCenter
            mlblName(0).Font = New Font(Font.FontFamily, 16, FontStyle.Bold)
            ResumeLayout(False)
            mcntHP_Init()
        End Sub

        ''' <summary>表示内容を空にする</summary>
        Public Sub mcntHP_Init()
            For intI As Integer = 0 To 9
                mcntHP_NAME(intI) = ""
            Next
            mcntHP_Disp()
        End Sub

        ''' <summary>mcntHP_NAME をラベルに表示する</summary>
        Public Sub mcntHP_Disp()
            For intI As Integer = 0 To 9
                mlblName(intI).Text = mcntHP_NAME(intI)
            Next
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If mlblName(9) Is Nothing Then Exit Sub
            ' Top half: program id and version at the left, the title across the middle.
            ' Bottom half: the three label/value pairs and the staff name, left to right.
            Dim intH As Integer = Height \ 2
            mlblName(1).SetBounds(4, 0, 110, intH)
            mlblName(2).SetBounds(114, 0, 90, intH)
            mlblName(0).SetBounds(204, 0, Math.Max(1, Width - 408), intH)
            Dim intX As Integer = 4
            For intI As Integer = 3 To 9
                Dim intW As Integer = If(intI = 9, 200, If(intI Mod 2 = 1, 80, 90))
                mlblName(intI).SetBounds(intX, intH, intW, Height - intH)
                intX += intW
            Next
        End Sub

    End Class

End Namespace

Namespace cntHaedPanel86

    ''' <summary>The same panel under the name the settings screen uses.</summary>
    Public Class cntHeadPanel86
        Inherits Global.cntHaedPanel.cntHeadPanel
    End Class

End Namespace
