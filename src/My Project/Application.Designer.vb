Namespace My

    ''' <summary>
    ''' The start of the program: MainForm is the default instance of Table, the one that
    ''' ModPublicFunctions.UpdateStatus writes to.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Bid_Euchre.Table
        End Sub

        ''' <summary>
        ''' Read by the compiler's Main: under Mono a label with a border draws its text only with
        ''' compatible text rendering on.
        ''' </summary>
        Protected Shared Shadows ReadOnly Property UseCompatibleTextRendering() As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

End Namespace
