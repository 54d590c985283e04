' Re-runs one of two queries when a condition input changes, so results follow the user's edits.
' The handlers for A1 to A7 call RefreshQueryA, and the handlers for B1 to B9 call RefreshQueryB.
' All of them check the shared suppressRefresh flag first. While it is True, changes update
' nothing, so a batch of control changes can finish before any query runs.
Partial Public Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Boolean fields start as False in Visual Basic, so every handler refreshes until something
    ''' sets this to True. Whatever sets it should reset it afterwards, or later user edits stop
    ''' refreshing anything.
    ''' </summary>
    Private suppressRefresh As Boolean

    ''' <summary>
    ''' Each A handler ignores sender and e, so any change to any A condition re-runs the whole A
    ''' query.
    ''' </summary>
    Private Sub ConditionA1_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub

    Private Sub ConditionA2_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub

    Private Sub ConditionA3_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub

    Private Sub ConditionA4_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub

    Private Sub ConditionA5_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub

    Private Sub ConditionA6_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub

    ''' <summary>
    ''' The B handlers feed only RefreshQueryB, so a change to a B condition leaves the A results
    ''' untouched.
    ''' </summary>
    Private Sub ConditionB1_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB2_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB3_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB4_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB5_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB6_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB7_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB8_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    Private Sub ConditionB9_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryB()
        End If
    End Sub

    ''' <summary>
    ''' A7 sits after the B group but still belongs to the A query.
    ''' </summary>
    Private Sub ConditionA7_Changed(sender As Object, e As EventArgs)
        If Not suppressRefresh Then
            RefreshQueryA()
        End If
    End Sub
End Class
