' Holds the entry point, which runs Form1 on an STA thread.
Partial Public Class _Deleted

  Private FTV As Television
  Private FRemote As RemoteControl

  <STAThread()> _
  Public Shared Sub Main()
    Application.Run(New Form1)
  End Sub

End Class
