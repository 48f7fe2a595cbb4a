Namespace Global.PrireLorThemeBase.Enhancements

    ''' <summary>
    ''' The gallery's view chooser: the lined combo box of RenneLin under the theme's namespace.
    ''' </summary>
    Public Class LinesCombobox
        Inherits Global.RenneLin.ComboBox.LinesCombobox
    End Class

End Namespace

Namespace Global.Microsoft.Win32.RegistryClasses

    ''' <summary>
    ''' The gallery's busy indicator: RenneLin's circle progress indicator under this namespace.
    ''' </summary>
    Public Class ProgressIndicator
        Inherits Global.RenneLin.Indicator.ProgressIndicator
    End Class

End Namespace
