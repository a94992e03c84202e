Public Class LoginForm

    ''' <summary>
    ''' Nothing until OK is clicked or Password is set.
    ''' </summary>
    Private DatabasePassword As String
    ''' <summary>
    ''' Stays False when the window is closed from its title bar.
    ''' </summary>
    Private ResultStatus As Boolean

    '===========================================================================
    '   * Function/Sub Name     :Password Property
    '   * Creation Date         :04/20/2015
    '   * Modified Date         :
    '   * Purpose               :Password setter/getter
    '-------------------------------------------------------------------------------
    Public Property Password() As String
        Get
            Return DatabasePassword
        End Get
        Set(ByVal value As String)
            DatabasePassword = value
        End Set
    End Property

    Public ReadOnly Property Result() As Boolean
        Get
            Return ResultStatus
        End Get
    End Property

    '===========================================================================
    '   * Function/Sub Name     :OkSimpleButton_Click
    '   * Creation Date         :04/15/2015
    '   * Modified Date         :
    '   * Purpose               :Returns password
    '   * Arguments             :Nil
    '-------------------------------------------------------------------------------
    Private Sub OkSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkSimpleButton.Click
        ' ShowDialog returns Cancel even after OK, because this button sets no DialogResult, so
        ' callers must read Result instead.
        ResultStatus = True
        ' Surrounding spaces are dropped, so an entry of only spaces becomes an empty password
        ' while Result is still True. Input is capped at 40 characters.
        DatabasePassword = Me.PasswordTextEdit.Text.Trim

        Me.Close()
    End Sub

    '===========================================================================
    '   * Function/Sub Name     :CancelSimpleButton_Click
    '   * Creation Date         :04/15/2015
    '   * Modified Date         :
    '   * Purpose               :Cancel process and closes the form
    '   * Arguments             :Nil
    '-------------------------------------------------------------------------------
    Private Sub CancelSimpleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelSimpleButton.Click
        ResultStatus = False
        Me.Close()
    End Sub

    Private Sub LoginForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
