''' <summary>
''' Converts between base-10 and natural logarithms by multiplying or dividing by ln 10, for example
''' 2 ↔ 4.605.
''' </summary>
Module common

    Function ConvertLogToLn(ByVal dblLog As Double) As Double
        ConvertLogToLn = dblLog * Math.Log(10)
    End Function

    Function ConvertLnToLog(ByVal dblLn As Double) As Double
        ConvertLnToLog = dblLn / Math.Log(10)
    End Function

End Module
