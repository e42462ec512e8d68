''' <summary>
''' Runs a yes/no questionnaire as a binary tree held in an array: loading the form fills the nodes,
''' and each button click walks from node 0, asking each question node's text, until a leaf is
''' reached and its text is shown as the result.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    <System.STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Structure Food
        Dim L As Integer
        Dim Node As String
        Dim R As Integer
    End Structure


    ''' <summary>
    ''' Bounds of 7 give indices 0 to 7; Load fills 0 to 6.
    ''' </summary>
    Private t(7) As Food


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t(0).L = 1
        t(0).Node = "朝はご飯と味噌汁"
        t(0).R = 2
        t(1).L = 3
        t(1).Node = "昼は餃子"
        t(1).R = 4
        t(2).L = 5
        t(2).Node = "昼はパスタ"
        t(2).R = 6
        ' Nodes 3 to 6 are results, marked as leaves by L = R = -1.
        t(3).L = -1
        t(3).Node = "中華派"
        t(3).R = -1
        t(4).L = -1
        t(4).Node = "和食派"
        t(4).R = -1
        t(5).L = -1
        t(5).Node = "イタリアン"
        t(5).R = -1
        t(6).L = -1
        t(6).Node = "洋食派"
        t(6).R = -1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim answer As MsgBoxResult
        Dim i As Integer = 0
        ' The root is always asked first; for example, Yes then No goes 0 to 1 to 4, a leaf, so
        ' t(4) is shown.
        Do

            answer = MsgBox(t(i).Node, MsgBoxStyle.YesNo, "質問")
            If answer = MsgBoxResult.Yes Then
                ' Yes follows L and No follows R; both are indices into t.
                i = t(i).L
            Else
                i = t(i).R
            End If
        Loop While t(i).L <> -1
        MsgBox("あなたの食文化は" & t(i).Node, , "判定結果")
    End Sub

End Class
