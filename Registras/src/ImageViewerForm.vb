''' <summary>
''' Shows the stored big images of one product in a browser control, one image per list entry. On
''' load it reads the image base address from catalogue_login, then fills ListBox1 with the image
''' names for the product id in Label1.Text. It then selects the first entry, which makes the
''' browser navigate to that image. Once each page is loaded, a style is injected so images scale to
''' the viewer width.
''' </summary>
Public Class ImageViewerForm
    Private sql As String
    Private adresas As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub load_images()
        sql = "select big_image from goods_details where goods_details.prid=@prid"
        ' Each query opens its own connection, and the Using blocks dispose it even if reading
        ' throws.
        Using myconn As New MySql.Data.MySqlClient.MySqlConnection(Form1._connectionString)
            Using mycmd As New MySql.Data.MySqlClient.MySqlCommand(sql, myconn)
                ' Label1.Text must hold the product id before the form loads.
                mycmd.Parameters.AddWithValue("@prid", Label1.Text)
                myconn.Open()
                Using myReader As MySql.Data.MySqlClient.MySqlDataReader = mycmd.ExecuteReader()
                    If myReader.HasRows Then
                        While myReader.Read()
                            ListBox1.Items.Add(myReader("big_image"))
                        End While
                    Else
                        ' The placeholder keeps the list non-empty, so SetSelected(0) in the Load
                        ' handler has an item to select.
                        ListBox1.Items.Add("Paveikslėlių nėra")
                    End If
                End Using
            End Using
        End Using
    End Sub
    Private Sub get_address()
        sql = "select ximgadr from catalogue_login"
        Using myconn As New MySql.Data.MySqlClient.MySqlConnection(Form1._connectionString)
            Using mycmd As New MySql.Data.MySqlClient.MySqlCommand(sql, myconn)
                myconn.Open()
                Using myReader As MySql.Data.MySqlClient.MySqlDataReader = mycmd.ExecuteReader()
                    While myReader.Read()
                        ' Appending "" turns a DBNull into an empty string. With several rows, the
                        ' last row read wins.
                        adresas = myReader("ximgadr") & ""
                    End While
                End Using
            End Using
        End Using
    End Sub

    Private Sub ImageViewerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This must run first, because selecting an item navigates using adresas.
        Call get_address()
        load_images()
        ' Selecting index 0 raises SelectedIndexChanged, which displays the first image.
        ListBox1.SetSelected(0, True)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim adr As String = ListBox1.SelectedItem.ToString
        ' For example, adresas "base" and item "a.jpg" give "base/a.jpg".
        ImageViewer.Navigate(adresas & "/" & adr)
    End Sub
    Private Sub ImageViewer_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles ImageViewer.DocumentCompleted
        Dim _hdoc As HtmlDocument, _hhead As HtmlElement, _style As HtmlElement
        _hdoc = ImageViewer.Document
        ' The style goes into the first head element after each navigation completes.
        _hhead = _hdoc.GetElementsByTagName("head")(0)
        _style = _hdoc.CreateElement("style")
        With _style.DomElement
            .type = "text/css"
            .styleSheet.cssText = "img {width: 100%}"
        End With
        _hhead.AppendChild(_style)
    End Sub
End Class
