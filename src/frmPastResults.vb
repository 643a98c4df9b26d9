Imports System.IO

Public Class frmPastResults
    Private Sub frmPastResults_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim intCountRecords As Integer = 0

        Try
            'Make sure file exists before reading
            If System.IO.File.Exists(glbStorageFolder & "\Data\SAG4_Results.txt") = True Then 'Data file exists read it and add all records to the grid
                Dim strLineInput As String
                Dim strDetails() As String


                'Open the file; it is closed however the loop ends
                Using myReader As New System.IO.StreamReader(glbStorageFolder & "\Data\SAG4_Results.txt")
                    'Read the first line of text
                    strLineInput = myReader.ReadLine()
                    intCountRecords = 0
                    'Loop thru lines adding each to the grid
                    Do While strLineInput <> Nothing
                        strDetails = Split(strLineInput, ",") 'Split the line down into bits in an array with each original line seperated by a comma
                        ' Each line needs at least nine comma-separated fields in grid column order.
                        ' Extra fields are ignored, and fewer throw an error caught below, leaving
                        ' earlier rows in the grid.
                        dgv2.Rows.Add(strDetails(0), strDetails(1), strDetails(2), strDetails(3), strDetails(4), strDetails(5), strDetails(6), strDetails(7), strDetails(8))
                        ' ReadLine gives Nothing at end of file. An empty line also ends the loop,
                        ' because VB compares Nothing as an empty string.
                        strLineInput = myReader.ReadLine()
                        intCountRecords += 1
                    Loop

                End Using
            Else 'No data file so meassage
                'Write message to user
                MsgBox("No past results file exists")
            End If
        Catch ex As Exception
            MsgBox("Error detected reading results file. Error = " & ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
