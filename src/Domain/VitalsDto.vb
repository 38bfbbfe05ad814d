Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>One reading of a patient's vitals, as the Vitals page enters it.</summary>
    Public Class VitalsDto
        Public Property Temperatue As Double
        Public Property Pulse As Double
        Public Property Respiration As Double
        Public Property SBP As Double
        Public Property DBP As Double
        Public Property Weight As Double
        Public Property Height As Double
        Public Property BMI As Double
        Public Property BSA As Double
        Public Property HR As Double
        Public Property HeadC As Double
        Public Property BirthWeight As Double
        Public Property WC As Double
        Public Property HipC As Double
        Public Property MidArmC As Double
        Public Property HeadNeckC As Double
        Public Property SPO2 As Double
        Public Property CRT As Double
        Public Property BGLevel As Double
        Public Property PainScore As Double
        Public Property EWS As Double
        Public Property PatientNo As String
        Public Property DoCode As String
        Public Property UserCode As String
        Public Property VisitNo As String
        ''' <summary>
        ''' Add stores only the date part, dropping any time of day.
        ''' </summary>
        Public Property VisitDate As Date
        Public Property VisitStatus As String
    End Class

End Namespace
