''' <summary>
''' リストアップ: the media of a dropped project, listed without opening it. Form2 fills the labels
''' (ListUpText) before showing this form.
''' </summary>
Public Class Form11

End Class
