''' <summary>
''' Keeps one SQL Server Compact connection to Test001DB.sdf, opened on Load from the executing
''' assembly's folder and closed on Closing, so both buttons rely on Load having run first. Button1
''' lists every row of table Test in ListBox1, and Button2 inserts TextBox1's text as a new Name
''' row.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Public Shared Sub Main()
        Application.Run(My.Forms.Form1)

    End Sub
    ''' <summary>
    ''' Both button handlers borrow this one connection rather than opening their own, and it stays
    ''' open from Load until Closing.
    ''' </summary>
    Dim Conn As New System.Data.SqlServerCe.SqlCeConnection
    Private Sub Form1_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Conn.Close()
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurrentDir As String
        '作業中のディレクトリ取得
        CurrentDir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
        'データベース指定
        Conn.ConnectionString = "Data Source = " & CurrentDir & "\Test001DB.sdf"
        Conn.Open() 'データベースを開く

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Cmd As System.Data.SqlServerCe.SqlCeCommand
        Dim Reader As System.Data.SqlServerCe.SqlCeDataReader = Nothing
        Cmd = New System.Data.SqlServerCe.SqlCeCommand '読み込み用コマンド
        Cmd.CommandText = "SELECT ALL * FROM Test" 'SQL命令
        Cmd.Connection = Conn   'コネクション指定
        Try
            Reader = Cmd.ExecuteReader() 'SQL文実行
            ListBox1.Items.Clear()
            ' Each row becomes one list entry, so ID 3 with Name "abc" shows as "3:abc".
            Do While Reader.Read() = True
                ListBox1.Items.Add(Reader("ID") & ":" & Reader("Name"))
            Loop
        Finally
            ' Reader is still Nothing if ExecuteReader throws, so the check skips closing a reader
            ' that was never created.
            If Reader IsNot Nothing Then Reader.Close()
            Cmd.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Cmd As System.Data.SqlServerCe.SqlCeCommand
        Cmd = New System.Data.SqlServerCe.SqlCeCommand '書込み用コマンド
        Cmd.CommandText = "INSERT INTO Test (Name) VALUES (@Name)" 'SQL文
        ' The text goes in as a parameter value rather than being joined into the SQL string.
        Cmd.Parameters.AddWithValue("@Name", TextBox1.Text)
        Cmd.Connection = Conn  'コネクション指定
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

    End Sub

End Class
