Imports System.Timers
Imports System.Windows
Imports System.Windows.Media.Animation
Imports System.Windows.Threading


Partial Public Class MainWindow
    Inherits Window

End Class
