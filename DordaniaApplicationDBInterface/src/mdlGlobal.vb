''' <summary>
''' Maps 0 to 5 exercise frequency, intensity and duration scale values to numbers used in
''' calculations; an unlisted value such as 1 returns 0 because no case matches it.
''' </summary>
Module mdlGlobal

  Public Function Exercise_Frequency_ValueToCalcValue(ByVal Value As Integer) As Single
    Select Case Value
      Case 5
        Return 1
      Case 4
        Return 0.8
      Case 3
        Return 0.4
      Case 2
        Return 0.1
      Case 0
        Return 0
    End Select
  End Function

  Public Function ExerciseIntensity_ValueToCalcValue(ByVal Value As Integer) As Single
    Select Case Value
      Case 5
        Return 0.289
      Case 4
        Return 0.23
      Case 3
        Return 0.16
      Case 2
        Return 0.08
      Case 0
        Return 0.0176
    End Select
  End Function

  ''' <summary>
  ''' Duration has no case for 5, so 5 returns 0, like any other unlisted value such as 1 or 6.
  ''' </summary>
  Public Function ExerciseDuration_ValueToCalcValue(ByVal Value As Integer) As Single
    Select Case Value
      Case 4
        Return 40
      Case 3
        Return 25
      Case 2
        Return 15
      Case 0
        Return 5
      Case Else
        Return 0
    End Select
  End Function

End Module
