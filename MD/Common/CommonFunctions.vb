Imports Microsoft.VisualBasic.PowerPacks

Namespace Common

    Public Module CommonFunctions

        ''' <summary>
        ''' Sets the named property on every control of the type inside the container, at any depth.
        ''' </summary>
        Public Sub SetProperty(ByVal container As Control, ByVal type As Type, ByVal propertyName As String, ByVal value As Object)
            For Each Child As Control In container.Controls
                If type.IsInstanceOfType(Child) Then CallByName(Child, propertyName, CallType.Set, value)
                SetProperty(Child, type, propertyName, value)
            Next
        End Sub

        ''' <summary>
        ''' Sets DigitType on every LED inside the container, at any depth.
        ''' </summary>
        Public Sub SetDigitType(ByVal container As Control, ByVal digitType As LED.LEDTypeEnum)
            SetProperty(container, GetType(LED.LEDBase), "DigitType", digitType)
        End Sub

        ''' <summary>
        ''' Scales the locations and sizes of the shapes, which are not controls, whole, as the
        ''' control scaling does for child controls: only when the container's size is scaled, as
        ''' a scaling that only moves the container leaves its children as they are.
        ''' </summary>
        Public Sub ScaleShapes(ByVal shapeContainer As ShapeContainer, ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            If (specified And BoundsSpecified.Size) = 0 Then Exit Sub
            For Each S As Shape In shapeContainer.Shapes
                S.Location = New Point(CInt(S.Location.X * factor.Width), CInt(S.Location.Y * factor.Height))
                S.Size = New Size(CInt(S.Size.Width * factor.Width), CInt(S.Size.Height * factor.Height))
            Next
        End Sub

        ''' <summary>
        ''' The time of day as the period LED shows it: hours (0 to 23, no leading zero) and minutes.
        ''' </summary>
        Public Function GetCurrentTimeForLed() As String
            Dim Time As Date = Now
            Return Time.Hour & ":" & Time.Minute.ToString("00")
        End Function

    End Module

End Namespace
