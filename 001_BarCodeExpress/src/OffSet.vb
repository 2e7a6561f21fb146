''' <summary>
''' Edits the print offsets of the labels, in hundredths of an inch. OK keeps them and marks the
''' options as changed so that they are saved to BCDefs.api.
''' </summary>
Public Class OffSet

    Private Sub OffSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NumericUpDown1.Value = HorizonalPOSAdjust
        NumericUpDown2.Value = VerticalPOSAdjust
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        HorizonalPOSAdjust = CInt(NumericUpDown1.Value)
        VerticalPOSAdjust = CInt(NumericUpDown2.Value)
        ChangeWasMade = 1
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
