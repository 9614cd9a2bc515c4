Partial Public Class _Deleted
  Inherits System.Windows.Forms.Form

  Private components As System.ComponentModel.Container

  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents ButtonDisplay As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ButtonPower As System.Windows.Forms.Button
  Friend WithEvents Button7 As System.Windows.Forms.Button
  Friend WithEvents Button8 As System.Windows.Forms.Button
  Friend WithEvents Button9 As System.Windows.Forms.Button
  Friend WithEvents Button6 As System.Windows.Forms.Button
  Friend WithEvents VolumeDown As System.Windows.Forms.Button
  Friend WithEvents VolumeUp As System.Windows.Forms.Button
  Friend WithEvents ChannelDown As System.Windows.Forms.Button
  Friend WithEvents UpChannel As System.Windows.Forms.Button
  Friend WithEvents Tube As AxMediaPlayer.AxMediaPlayer
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Button5 As System.Windows.Forms.Button
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents Button0 As System.Windows.Forms.Button

End Class
