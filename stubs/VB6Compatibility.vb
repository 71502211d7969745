' Stand-in for the parts of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility)
' that the program calls; the library is not to be had here. LabelArray keeps the labels of a
' VB6 control array by index; the twip conversions use 15 twips a pixel.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class LabelArray
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly labels As New Dictionary(Of Short, System.Windows.Forms.Label)

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal label As System.Windows.Forms.Label, ByVal index As Short)
            labels(index) = label
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Module Support
        Private Const TwipsPerPixel As Double = 15

        Public Function TwipsToPixelsX(ByVal twips As Double) As Double
            Return twips / TwipsPerPixel
        End Function

        Public Function TwipsToPixelsY(ByVal twips As Double) As Double
            Return twips / TwipsPerPixel
        End Function

        Public Function PixelsToTwipsX(ByVal pixels As Double) As Double
            Return pixels * TwipsPerPixel
        End Function

        Public Function PixelsToTwipsY(ByVal pixels As Double) As Double
            Return pixels * TwipsPerPixel
        End Function
    End Module
End Namespace
