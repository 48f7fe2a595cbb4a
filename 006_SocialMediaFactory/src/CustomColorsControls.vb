' Re-exposes themed WinForms controls from the RenneLin library, and one grid from DraviRio.ADGV,
' as project classes under the same short names. Each class is an empty subclass, so all drawing,
' properties and events come from its base. No class here adds state, shares data or requires any
' order of calls. Each wrapper sits in its own #Region.
Imports System.Drawing
Imports System.Windows.Forms
Imports RenneLin.Classes
Imports DraviRioTransitions

#Region "Combobox"
''' <summary>
''' Every base below is written fully qualified; because the subclass shares the short name, an
''' unqualified Inherits PrireLorCombobox would make the class inherit from itself.
''' </summary>
Public Class PrireLorCombobox : Inherits RenneLin.ComboBox.PrireLorCombobox

End Class
#End Region
#Region "CalneLinGradientGroupBox"
''' <summary>
''' The region title differs from the class name; the base is
''' RenneLin.GroupBox.RoundedColoredGroupBox.
''' </summary>
Public Class RoundedColoredGroupBox : Inherits RenneLin.GroupBox.RoundedColoredGroupBox


End Class
#End Region
#Region "PrireLorFlatCombobox"
Public Class FlatComboBox : Inherits RenneLin.ComboBox.FlatComboBox

End Class
#End Region
#Region "PrireLorRadioListbox"
Public Class RadioListBox : Inherits RenneLin.ListBox.RadioListBox

End Class
#End Region
#Region "PrireLorCheckBox"
Public Class ascCheckBox : Inherits RenneLin.CheckBox.ascCheckBox

End Class
#End Region

#Region "PrireLorToggle"
Public Class ToggleSwitch : Inherits RenneLin.Toggle.ToggleSwitch
End Class
#End Region
#Region "PrireLorTransparentIndicator"
Public Class TransparentIndicator : Inherits RenneLin.Indicator.TransparentIndicator
End Class
#End Region
#Region "PrireLorADGV"
''' <summary>
''' The base type comes from DraviRio.ADGV rather than RenneLin, so theme library changes do
''' not reach this grid through its base.
''' </summary>
Public Class AdvancedDataGridView : Inherits DraviRio.ADGV.AdvancedDataGridView
End Class
#End Region
#Region "PrireLorGroupServerDataSource"
''' <summary>
''' Despite the region title, the base is RenneLin.GroupBox.GroupBoxWithTitle.
''' </summary>
Public Class GroupBoxWithTitle
    Inherits RenneLin.GroupBox.GroupBoxWithTitle

End Class
#End Region


#Region "PrireLorAnimatorController"
''' <summary>
''' Despite the region title, the base is a splitter type from RenneLin.Splitter.
''' </summary>
Public Class AnimatorSplitter : Inherits RenneLin.Splitter.AnimatorSplitter
End Class
#End Region
#Region "PrireLorColoredList"
Public Class ColoredListBox : Inherits RenneLin.ListBox.ColoredListBox
End Class
#End Region
#Region "PrireLorTrackBar"
Public Class FlatTrackBar : Inherits RenneLin.TrackBar.FlatTrackBar
End Class
#End Region
#Region "PrireLorDragAndDropController"
''' <summary>
''' The base comes from RenneLin.Components rather than from a namespace named for a control kind.
''' </summary>
Public Class DragControl : Inherits RenneLin.Components.DragControl

End Class
#End Region
#Region "PrireLorRoundedTextbox"
Public Class RoundedTextbox : Inherits RenneLin.TextBox.RoundedTextbox
End Class
#End Region
#Region "PrireLorTextboxWaterMarker"
''' <summary>
''' The class keeps the base's spelling TextboxWaterMaker, which differs from the Marker in the
''' region title.
''' </summary>
Public Class TextboxWaterMaker : Inherits RenneLin.TextBox.TextboxWaterMaker
End Class
#End Region
#Region "PrireLorProgressIndicator"
Public Class ProgressIndicator : Inherits RenneLin.Indicator.ProgressIndicator
End Class
#End Region
#Region "PrireLorRoundRadioBox"
Public Class RoundFlatRadiobox : Inherits RenneLin.RadioBox.RoundFlatRadiobox
End Class
#End Region

#Region "PrireLorTextboxButton"
Public Class TextboxButton : Inherits RenneLin.TextBox.TextboxButton
End Class
#End Region


#Region "PrireLorXtraTextboxMultiline"
''' <summary>
''' Despite the region title, the base is RenneLin.ComboBox.LinesCombobox.
''' </summary>
Public Class LinesCombobox : Inherits RenneLin.ComboBox.LinesCombobox

End Class
#End Region
