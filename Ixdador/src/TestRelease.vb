' Runs a chain of numbered release steps in ascending order, doing only those whose threshold is
' above the current level held in intRel. Each step gives a new query list to Insert_Multiple_Tran
' along with the shared connection string G_ConString and the "SQL" argument. It then keeps the
' Boolean result. A False result or an exception stops the chain at that step, so no later step
' runs after a failure. The three fields are shared state that every step reuses.
Partial Public Class TestRelease

    ''' <summary>
    ''' A new list is assigned before each step's call, so nothing queued for one step carries into
    ''' the next.
    ''' </summary>
    Dim strQry As ArrayList
    ''' <summary>
    ''' The release level compared against thresholds 7 through 12; a step runs only while its
    ''' threshold is greater than this value.
    ''' </summary>
    Dim intRel As Integer
    ''' <summary>
    ''' Holds only the most recent step's outcome and is checked straight after each call.
    ''' </summary>
    Dim blnCreateTable As Boolean


    ''' <summary>
    ''' The steps must stay in ascending order because each failure exits at once, leaving every
    ''' later step for the next run.
    ''' </summary>
    Private Sub Test()
        ' With intRel = 9, the checks for 7 and 8 are false and those steps are skipped, while
        ' steps 9, 10, 11 and 12 run in turn.
        If 7 > intRel Then
            Try
                strQry = New ArrayList
                '====================================================================
                '         Sub Routine Call
                '====================================================================
                blnCreateTable = Insert_Multiple_Tran(G_ConString, strQry, "SQL")
                ' False means Insert_Multiple_Tran reported failure without throwing; it is
                ' handled separately from the Catch below.
                If blnCreateTable = False Then
                    ' Threshold 7 is reported as 3.3.3, and each later threshold adds one to the
                    ' last digit, so 12 is reported as 3.3.8.
                    MessageBox.Show("An error occurred, update version 3.3.3 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                ' As with a False result, an exception is reported and every later release is
                ' skipped.
                ShowErrorMessage(ex)
                Exit Sub
            End Try
        End If
        ' A step is reached only if every earlier step that ran returned True.
        If 8 > intRel Then
            Try
                strQry = New ArrayList
                '====================================================================
                '         Sub Routine Call
                '====================================================================
                blnCreateTable = Insert_Multiple_Tran(G_ConString, strQry, "SQL")
                If blnCreateTable = False Then
                    MessageBox.Show("An error occurred, update version 3.3.4 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowErrorMessage(ex)
                Exit Sub
            End Try
        End If
        If 9 > intRel Then
            Try
                strQry = New ArrayList
                '====================================================================
                '         Sub Routine Call
                '====================================================================
                blnCreateTable = Insert_Multiple_Tran(G_ConString, strQry, "SQL")
                If blnCreateTable = False Then
                    MessageBox.Show("An error occurred, update version 3.3.5 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowErrorMessage(ex)
                Exit Sub
            End Try
        End If
        If 10 > intRel Then
            Try
                strQry = New ArrayList
                '====================================================================
                '         Sub Routine Call
                '====================================================================
                blnCreateTable = Insert_Multiple_Tran(G_ConString, strQry, "SQL")
                If blnCreateTable = False Then
                    MessageBox.Show("An error occurred, update version 3.3.6 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowErrorMessage(ex)
                Exit Sub
            End Try
        End If
        If 11 > intRel Then
            Try
                strQry = New ArrayList
                '====================================================================
                '         Sub Routine Call
                '====================================================================
                blnCreateTable = Insert_Multiple_Tran(G_ConString, strQry, "SQL")
                If blnCreateTable = False Then
                    MessageBox.Show("An error occurred, update version 3.3.7 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowErrorMessage(ex)
                Exit Sub
            End Try
        End If
        ' This is the last step; when intRel is 12 or more, no step runs and the method returns
        ' without calling Insert_Multiple_Tran.
        If 12 > intRel Then
            Try
                strQry = New ArrayList
                '====================================================================
                '         Sub Routine Call
                '====================================================================
                blnCreateTable = Insert_Multiple_Tran(G_ConString, strQry, "SQL")
                If blnCreateTable = False Then
                    MessageBox.Show("An error occurred, update version 3.3.8 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                ' Exit Sub here is redundant since this is the final step, but it keeps the same
                ' pattern as the earlier blocks.
                ShowErrorMessage(ex)
                Exit Sub
            End Try
        End If

    End Sub
End Class
