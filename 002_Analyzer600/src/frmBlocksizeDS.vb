''' <summary>
''' Data set blocksize calculator: for a record size, the blocksize and the wasted words of each
''' blocking factor from 1 to 90, and the best factor. frmBlocksizeSet inherits it. Opened from a
''' structure view, CalcShowStructure fills in the structure's values before it is shown.
''' </summary>
Public Class frmBlocksizeDS

    ''' <summary>
    ''' Words a block carries besides its records and checks: none in a data set block.
    ''' </summary>
    Protected Overridable ReadOnly Property BlockOverhead As Integer
        Get
            Return 0
        End Get
    End Property

    Private Sub frmBlocksizeDS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = InitPoint
        If txtRecSize.Text <> "" Then
            Calculate()
        End If
    End Sub

    Private Sub cmdCalc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdCalc.LinkClicked
        If Not IsNumeric(txtRecSize.Text) OrElse CLng(txtRecSize.Text) < 1 Then
            MessageBox.Show("Enter the record size in words")
            Exit Sub
        End If
        Calculate()
    End Sub

    ''' <summary>
    ''' The rule of the Wasted Space report: a block holds the records plus 2 words in a set, 1 for
    ''' ADDRESSCHECK and 1 for a checksum; its waste is the gap up to the next multiple of 30 words,
    ''' and the best factor is the smallest one with the least waste.
    ''' </summary>
    Private Sub Calculate()
        Dim Size As Long
        Dim W As Integer
        Dim BestSize As Long
        Dim Least_Wasted_Space As Integer = 30
        Dim Least_Wasted_Block As Integer = 0
        lvFactors.Items.Clear()
        For i As Integer = 1 To 90
            Size = CLng(txtRecSize.Text) * i + BlockOverhead
            If chkAddressCheck.Checked Then
                Size = Size + 1
            End If
            If chkChecksum.Checked Then
                Size = Size + 1
            End If
            W = CInt(Size Mod 30)
            If W <> 0 Then
                W = 30 - W
            End If
            If W < Least_Wasted_Space Then
                Least_Wasted_Space = W
                Least_Wasted_Block = i
                BestSize = Size
            End If
            lvFactors.Items.Add(New ListViewItem(New String() {CStr(i), CStr(Size), CStr(W)}))
        Next
        lblBest.Text = "Best Blocking Factor " & Least_Wasted_Block & ": Blocksize " & BestSize & " Words, " & Least_Wasted_Space & " Words Wasted"
    End Sub

    Private Sub cmdClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdClose.LinkClicked
        Me.Close()
    End Sub

End Class
