Imports PurchaseOrders

''' <summary>Fresh POSData for each test, with the program's paths pointed at it.</summary>
Module PO
    ''' <summary>
    ''' The current test's data folder, ending in a directory separator; Fresh replaces it for each
    ''' test, and Db and the partner tests build file paths from it.
    ''' </summary>
    Public Folder As String

    ''' <summary>
    ''' Closes every form a previous test left open before the folder changes, so no form is left
    ''' open against the old folder. It then points the program's path globals at a new folder and
    ''' resets the shared PO globals, so each test starts from the same values.
    ''' </summary>
    Sub Fresh()
        CloseAll()
        Folder = FreshFolder()
        ' LocalPath drops the trailing separator that FreshFolder adds, and POSPath and
        ' pubConnection are built from it so that they name the new POSData folder.
        LocalPath = Folder.TrimEnd(Path.DirectorySeparatorChar)
        POSPath = LocalPath & "\POSData\"
        pubConnection = "Data Source=" & POSPath
        pubPONumber = "" : pubOrderorReceive = 0 : pubCIon = 0 : PassBackFromFormByte = 0
        pubReportPrinter = "" : pubReceiptPrinter = "" : pubGridFont = 8
    End Sub

    ''' <summary>
    ''' Maps a database name to its file in the fresh folder. For example, Db("PO") gives Folder
    ''' &amp; "POSData/PO.db3".
    ''' </summary>
    Function Db(name As String) As String
        Return Folder & "POSData/" & name & ".db3"
    End Function

    Sub Product(code As String, qty As Decimal, Optional reorder As Decimal = 0, Optional upTo As Decimal = 0, Optional inQtyOf As Decimal = 1,
                Optional dueIn As Decimal = 0, Optional vendor As String = "V1", Optional cost As Decimal = 1, Optional typeCode As Integer = 0)
        Sql(Db("Inventory"), "INSERT INTO Products (ProductCode, DescriptionOne, SKU, SalesUnit, CurrentCost, InventoryQuantity, VendorCode, DueIn, " &
            "ReorderQtyPoint, ReorderUpTo, OrderInQuantityOf, TypeCode) VALUES (@p0, 'Item ' || @p0, 'SKU-' || @p0, 'EA', @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
            code, cost, qty, vendor, dueIn, reorder, upTo, inQtyOf, typeCode)
    End Sub

    ''' <summary>
    ''' Adds one line to a PO for vendor V1. The description and SKU are derived from the code in
    ''' the same way as in Product.
    ''' </summary>
    Sub Line(po As String, code As String, qty As Decimal, Optional cost As Decimal = 2.5D)
        Sql(Db("PO"), "INSERT INTO PO (PONumber, ProductCode, Description, SKU, SalesUnit, CostPerItem, QuantityOrdered, VendorCode) " &
            "VALUES (@p0, @p1, 'Item ' || @p1, 'SKU-' || @p1, 'EA', @p2, @p3, 'V1')", po, code, cost, qty)
    End Sub

    ''' <summary>
    ''' Returns QuantityOrdered for the first matching line, or Nothing when the PO has no line for
    ''' that code.
    ''' </summary>
    Function Ordered(po As String, code As String) As Object
        Return Sql(Db("PO"), "SELECT QuantityOrdered FROM PO WHERE PONumber=@p0 AND ProductCode=@p1", po, code)
    End Function

    ''' <summary>Opens the PO grid the way MainPO does (its default instance), not modal.</summary>
    Function Grid(po As String, Optional mode As Byte = 0) As DBMain
        pubPONumber = po : pubOrderorReceive = mode
        Dim form = Global.PurchaseOrders.My.MyProject.Forms.DBMain
        form.Show()
        ' DoEvents lets the form that was just shown handle its pending messages before the caller
        ' reaches into its items.
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Raises a button's or menu item's Click, shown or not.</summary>
    Sub Press(item As Object)
        ' OnClick is not public, so reflection looks it up by its single EventArgs parameter and
        ' invokes it on the item.
        item.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(item, {EventArgs.Empty})
    End Sub

    ''' <summary>An answer that drives a dialog after the answering tick, so it may open further dialogs.</summary>
    Function Later(work As Action(Of Form)) As Action(Of Form)
        ' BeginInvoke queues the work on the dialog's message loop. The tick that answered
        ' therefore returns first, and ModalAnswers can answer any dialog that the work opens.
        Return Sub(f) f.BeginInvoke(work, f)
    End Function

    ''' <summary>Answers a file dialog with this file name.</summary>
    Function PickFile(fileName As String) As Action(Of Form)
        Return Sub(f)
                   ' The name field is taken to be the first editable drop-down combo box, and the
                   ' first button reading Open or Save accepts it. First throws if the dialog has
                   ' neither.
                   ModalAnswers.AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   ModalAnswers.AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Sub CloseAll()
        ' Any dialog a closing form raises is answered Yes, so closing never blocks. OpenForms is
        ' copied to a list first because closing forms changes it.
        Using New ModalAnswers(DialogResult.Yes)
            For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                form.Close()
                form.Dispose()
            Next
        End Using
    End Sub
End Module
