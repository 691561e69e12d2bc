''' <summary>
''' Registration form: a key typed in either the main key box or the purchased-key panel is decoded
''' and split into a product tag and a customer id. If the tag matches, the key and a Type value are
''' stored with SaveSetting under the Software section, and then the form closes. initCodecs is
''' called before each decode. The two panels pass the customer id through their Tag properties,
''' which the purchase button copies from one panel to the other. Dragging the title label moves the
''' window using the offset kept in Xpos and ypos.
''' </summary>
Public Class Keyfrm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Keyfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub LnkLblSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkLblSite.LinkClicked
        ' Setting LinkData here means the opened address always comes from this line, not from any
        ' value set in the designer.
        e.Link.LinkData = "https://www.vendor.example/products/ftp/download.html"
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
    End Sub
    ''' <summary>
    ''' Holds the mouse offset inside LblTitle at the moment the button went down, so MouseMove can
    ''' keep that point under the cursor.
    ''' </summary>
    Dim Xpos, ypos As Long
    Private Sub btnKeyOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeyOK.Click
        initCodecs()
        If txtKey.Text = "" Then
            MessageBox.Show("Enter Product Key", "EaZyFTP MEssages", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim Product, CustId As String
            Dim i As Integer
            Dim x As String
            x = base64Decode(txtKey.Text)

            ' Only a decoded text of exactly 14 characters can be split into the seven pairs read
            ' by the loop below.
            If x.Length <> 14 Then
                MessageBox.Show("Invalid Product Key", "EaZyFTP MEssages", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Even positions feed Product and odd positions feed CustId, so a decoded
                ' "A1B2C3D4E5F6G7" gives Product "ABCDEFG" and CustId "1234567".
                For i = 0 To 13 Step 2
                    Product = Product & x.Substring(i, 1)
                    CustId = CustId & x.Substring(i + 1, 1)
                Next
                If Product = "EAZYFTP" Then
                    ProdKey = txtKey.Text
                    SaveSetting("Eazyftp", "Software", "Key", txtKey.Text)
                    SaveSetting("Eazyftp", "Software", "Custid", Base64Encode(CustId))
                    ' Type 0 is stored for the first tag and Type 2 for the second; in both cases
                    ' the customer id is re-encoded with Base64Encode before it is saved.
                    SaveSetting("Eazyftp", "Software", "Type", 0)
                    Me.Close()
                ElseIf Product = "PURCHAS" Then
                    'Thanks for registering EaZyFTP
                    ProdKey = txtKey.Text
                    SaveSetting("Eazyftp", "Software", "Key", txtKey.Text)
                    SaveSetting("Eazyftp", "Software", "Custid", Base64Encode(CustId))
                    SaveSetting("Eazyftp", "Software", "Type", 2)
                    MessageBox.Show("Thanks for Registring EaZy FTP", "EaZy FTP Registration")
                    ' Tag becomes True only on a purchased-key success, so the form's Tag tells
                    ' that case apart from other closes.
                    Me.Tag = True
                    Me.Close()

                Else
                    ' An unmatched tag in this box ends the whole process after the message, while
                    ' the purchased panel only refocuses its text box.
                    MessageBox.Show("Invalid Product Key", "EaZyFTP MEssages", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End
                End If
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Application.Exit()
    End Sub

    Private Sub btnMsgOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgOk.Click
        Me.Close()
    End Sub

    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Example: pressed at X 10 and now at X 15, Left grows by 5 and the form follows the
            ' cursor.
            Me.Left = Me.Left - (Xpos - e.X)
            Me.Top = Me.Top - (ypos - e.Y)
        End If
    End Sub
    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        ypos = e.Y
    End Sub

    Private Sub btnMsgPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgPurchase.Click
        ' PanDaysLeft.Tag is appended as the custid query value and copied to PanPurchased.Tag, so
        ' the link on that panel can build the same address.
        System.Diagnostics.Process.Start("https://www.vendor.example/products/ftp/order.php?custid=" & PanDaysLeft.Tag)
        lblPurchased.Text = "Enter your EaZyFTP Registered Key that has been sent to by email"
        PanPurchased.Tag = PanDaysLeft.Tag
        PanPurchased.BringToFront()

    End Sub
    Private Sub btnPurchased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchased.Click
        initCodecs()
        If txtPurchasedKey.Text = "" Then
            MessageBox.Show("Enter Product Key", "EaZyFTP MEssages", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPurchasedKey.Focus()
        Else
            Dim Product, CustId As String
            Dim i As Integer
            Dim x As String
            ' Uses the same split as the main key box, but only the purchased tag is accepted, and
            ' the saved Custid is left as it was.
            x = base64Decode(txtPurchasedKey.Text)
            If x.Length <> 14 Then
                MessageBox.Show("Invalid Product Key", "EaZyFTP MEssages", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPurchasedKey.Focus()
            Else
                For i = 0 To 13 Step 2
                    Product = Product & x.Substring(i, 1)
                    CustId = CustId & x.Substring(i + 1, 1)
                Next
                If Product = "PURCHAS" Then
                    'Thanks for registering EaZyFTP
                    ProdKey = txtPurchasedKey.Text
                    SaveSetting("Eazyftp", "Software", "Key", txtPurchasedKey.Text)
                    SaveSetting("Eazyftp", "Software", "Type", 2)
                    MessageBox.Show("Thanks for Registring EaZy FTP", "EaZy FTP Registration")
                    Me.Tag = True
                    Me.Close()
                Else
                    MessageBox.Show("Invalid Product Key", "EaZyFTP MEssages", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtPurchasedKey.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' End stops the process at once, without the form closing events that Application.Exit raises
    ''' in btnCancel.
    ''' </summary>
    Private Sub btnPurchaseClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchaseClose.Click
        End
    End Sub

    Private Sub LinkPurchasedKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPurchasedKey.LinkClicked
        e.Link.LinkData = "https://www.vendor.example/products/ftp/order.php?custid=" & PanPurchased.Tag
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
    End Sub
End Class
