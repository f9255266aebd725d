''' <summary>
''' Shows one microbiology examination as a row: a name label, a protocol number box and a result
''' chosen from a fixed list, coloured by its text. The ResultValue setter stores the value in
''' currentValue and sets loadingValue while selecting, so the selection handler skips its work;
''' after a user pick, that handler reselects the item matching currentValue and recolours.
''' </summary>
Public Class UC_MicrobiologyRow
    Dim loadingValue As Boolean = False
    Dim currentValue As String = ""
    Public Sub New()
        InitializeComponent()

        ' Clearing first leaves these four entries as the only items; UpdateResultColor matches
        ' the lower-cased forms of the first three.
        cmbResult.Items.Clear()
        cmbResult.Items.Add("Negative")
        cmbResult.Items.Add("Positive")
        cmbResult.Items.Add("Pending")
        cmbResult.Items.Add("Not performed")

        cmbResult.Enabled = True
        cmbResult.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    ' Назва аналізу (лівий стовпчик)
    Public Property ExaminationName As String
        Get
            Return lblExamination.Text
        End Get
        Set(value As String)
            lblExamination.Text = value
        End Set
    End Property

    ' Номер протоколу (середній стовпчик)
    Public Property ProtocolNumber As String
        Get
            ' Trimmed on read but stored as given, so surrounding spaces set here are gone when
            ' read back.
            Return txtProtocol.Text.Trim()
        End Get
        Set(value As String)
            txtProtocol.Text = value
        End Set
    End Property

    ' Результат (Positive / Negative)
    Public Property ResultValue As String
        Get
            Return cmbResult.Text
        End Get
        Set(value As String)
            loadingValue = True

            currentValue = value

            ' An index of -1 means no item matches, so the text is assigned directly instead.
            Dim idx As Integer = cmbResult.FindStringExact(value)

            If idx >= 0 Then
                cmbResult.SelectedIndex = idx
            Else
                cmbResult.Text = value
            End If

            UpdateResultColor()

            loadingValue = False
        End Set
    End Property

    Private Sub Guna2Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Guna2Panel3.Paint

    End Sub

    Private Sub UC_MicrobiologyRow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub UpdateResultColor()
        ' Trimming and lower-casing lets " Positive " reach the "positive" case; empty text or
        ' "Not performed" falls to grey.
        Dim value As String = cmbResult.Text.Trim().ToLower()

        Select Case value
            Case "negative"
                cmbResult.FillColor = Color.FromArgb(225, 245, 230)   ' світло-зелений
                cmbResult.ForeColor = Color.FromArgb(20, 110, 55)     ' зелений текст

            Case "positive"
                cmbResult.FillColor = Color.FromArgb(255, 230, 230)   ' світло-червоний
                cmbResult.ForeColor = Color.FromArgb(180, 40, 40)     ' червоний текст

            Case "pending"
                cmbResult.FillColor = Color.FromArgb(255, 248, 220)   ' світло-жовтий
                cmbResult.ForeColor = Color.FromArgb(150, 110, 20)    ' жовтий текст

        ' "Not performed" або невідоме значення
            Case Else
                cmbResult.FillColor = Color.FromArgb(245, 245, 245)   ' світло-сірий
                cmbResult.ForeColor = Color.FromArgb(70, 70, 70)      ' сірий текст
        End Select
    End Sub

    Private Sub cmbResult_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResult.SelectedIndexChanged
        ' The flag is up while ResultValue or this handler changes SelectedIndex, so their own
        ' changes don't re-enter.
        If loadingValue Then Exit Sub

        loadingValue = True

        ' If currentValue matches an item, it is selected again over the user's pick; otherwise
        ' the pick stays.
        Dim idx As Integer = cmbResult.FindStringExact(currentValue)

        If idx >= 0 Then
            cmbResult.SelectedIndex = idx
        End If

        loadingValue = False

        UpdateResultColor()
    End Sub

End Class
