Namespace brariVel
''' <summary>A progress window; callers set Label1 and ProgressBar1 as the work goes on.</summary>
Public Class frmProgress
End Class
End Namespace
