''' <summary>
''' おこづかい帳。記録は &lt;データフォルダー&gt;\diary_money\clover_Money.txt に1行1件（日付・項目・お店・
''' 収入・支出・メモをタブ区切り、各行末に CRLF、lblCharcode の文字コード）、項目とお店の一覧は
''' MoneySetData.txt の [MoneyData] MoneyItem / ShopName（カンマ区切り）。
''' </summary>
Public Class frmMoneyData

    ''' <summary>
    ''' Ends with a backslash so callers append bare file names; the label is read on every call, so
    ''' loading and saving both follow its current text.
    ''' </summary>
    Private Function MoneyFolder() As String
        Return lblcloverDataFolder.Text & "\diary_money\"
    End Function

    ' lblCharcode の文字コード（UTF-8、Unicode 以外は Default）
    Private Function getEncoding() As System.Text.Encoding
        ' Load and FormClosing both call this, so the record is rewritten in the encoding it was
        ' read in as long as lblCharcode does not change while the form is open; any other text,
        ' including empty, gives Encoding.Default.
        Select Case lblCharcode.Text
            Case "UTF-8"
                Return System.Text.Encoding.UTF8
            Case "Unicode"
                Return System.Text.Encoding.Unicode
            Case Else
                Return System.Text.Encoding.Default
        End Select
    End Function

    ' 開くたびに前回の表示を消して読み直す（閉じても破棄されない）
    Private Sub frmMoneyData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgvMoneyData.Rows.Clear()
        getMoneyList(cobMoneyItem, "MoneyItem")
        getMoneyList(cobShopName, "ShopName")
        dtpMoneyDate.Value = Today
        txtAmount.Clear()
        txtMemo.Clear()
        rbExpense.Checked = True
        ' Any read error ends the loading without a message; rows added before it stay in the
        ' grid, and the balance below counts them.
        Try
            If My.Computer.FileSystem.FileExists(MoneyFolder() & "clover_Money.txt") Then
                For Each sLine As String In My.Computer.FileSystem.ReadAllText(MoneyFolder() & "clover_Money.txt", getEncoding()).Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                    ' The count of 6 caps the split at six fields, so tabs after the fifth stay
                    ' inside the memo: a line of seven tab-separated parts puts the last two,
                    ' still joined by their tab, in the memo cell.
                    dgvMoneyData.Rows.Add(sLine.Split(New Char() {CChar(vbTab)}, 6))
                Next
            End If
        Catch ex As Exception
        End Try
        showBalance()
    End Sub

    ' 項目・お店の一覧を読む（末尾のカンマ、空の名前は数えない）
    Private Sub getMoneyList(ByVal cobObject As ComboBox, ByVal sKeyName As String)
        Dim sbData As New System.Text.StringBuilder(32767)
        GetPrivateProfileString("MoneyData", sKeyName, "", sbData, sbData.Capacity, MoneyFolder() & "MoneySetData.txt")
        cobObject.Items.Clear()
        cobObject.Text = ""
        ' Split keeps empty pieces and the check drops them: "A,B," gives A and B, and an empty or
        ' missing key gives an empty list.
        For Each sName As String In sbData.ToString.Split(","c)
            If sName <> "" Then cobObject.Items.Add(sName)
        Next
    End Sub

    ' 項目・お店の一覧を「名前,名前,」の形で書く
    Private Sub setMoneyList(ByVal cobObject As ComboBox, ByVal sKeyName As String)
        Dim sList As String = ""
        For Each sName As String In cobObject.Items
            ' Items are written in list order, each followed by a comma, so "A,B," reads back as
            ' the same two items; an empty list writes an empty value.
            sList = sList & sName & ","
        Next
        WritePrivateProfileString("MoneyData", sKeyName, sList, MoneyFolder() & "MoneySetData.txt")
    End Sub

    Private Sub showBalance()
        Dim dBalance As Double = 0
        For Each dgvRow As DataGridViewRow In dgvMoneyData.Rows
            ' Val reads only the leading number of a cell and gives 0 for an empty or Nothing
            ' cell, so the empty half of each row adds nothing: a row with income 1500 and no
            ' expense adds 1500.
            dBalance = dBalance + Val(CStr(dgvRow.Cells(3).Value)) - Val(CStr(dgvRow.Cells(4).Value))
        Next
        ' The format "#,0" shows a whole number with group separators, so -2500 shows as -2,500.
        lblBalance.Text = "残高：" & Format(dBalance, "#,0") & " 円"
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not IsNumeric(txtAmount.Text) Then
            MessageBox.Show("金額を入力してください", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtAmount.Focus()
            Exit Sub
        End If
        ' CDec rewrites the typed text before it is stored, so 1,000 is kept as 1000 and Val in
        ' showBalance reads all of it; a negative amount is stored as a negative number in
        ' whichever column the radio buttons choose.
        Dim sAmount As String = CDec(txtAmount.Text).ToString
        ' 新しい項目・お店の名前は一覧に加える
        If cobMoneyItem.Text <> "" AndAlso Not cobMoneyItem.Items.Contains(cobMoneyItem.Text) Then cobMoneyItem.Items.Add(cobMoneyItem.Text)
        If cobShopName.Text <> "" AndAlso Not cobShopName.Items.Contains(cobShopName.Text) Then cobShopName.Items.Add(cobShopName.Text)
        ' Only the cell of the checked radio button gets the amount; the other cell stays empty,
        ' and showBalance counts it as 0.
        dgvMoneyData.Rows.Add(Format(dtpMoneyDate.Value, "yyyy/MM/dd"), cobMoneyItem.Text, cobShopName.Text, _
                              If(rbIncome.Checked, sAmount, ""), If(rbExpense.Checked, sAmount, ""), txtMemo.Text)
        txtAmount.Clear()
        txtMemo.Clear()
        showBalance()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' With no current row nothing is removed, and the balance is recomputed either way.
        If dgvMoneyData.CurrentRow IsNot Nothing Then dgvMoneyData.Rows.Remove(dgvMoneyData.CurrentRow)
        showBalance()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ' 閉じるときに記録と一覧を保存する
    Private Sub frmMoneyData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim sbData As New System.Text.StringBuilder
        For Each dgvRow As DataGridViewRow In dgvMoneyData.Rows
            ' Cells are joined in column order with tabs, the same six-field layout Load splits,
            ' and a Nothing cell becomes an empty field; each row ends with CRLF, so Load sees one
            ' row per line.
            sbData.Append(String.Join(vbTab, dgvRow.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray) & vbCrLf)
        Next
        Try
            ' The whole file is replaced, because append is False; a failed write is ignored
            ' without a message.
            My.Computer.FileSystem.WriteAllText(MoneyFolder() & "clover_Money.txt", sbData.ToString, False, getEncoding())
        Catch ex As Exception
        End Try
        ' The two lists are saved even when the record write above failed.
        setMoneyList(cobMoneyItem, "MoneyItem")
        setMoneyList(cobShopName, "ShopName")
    End Sub

End Class
