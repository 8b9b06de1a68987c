' Keeps a running count, sum and sum of squares of the accumulated values, so the mean, variance
' and standard deviation come out without storing the values themselves.
Imports System

Namespace Statistics
Public Class GenericStatistic
    Private _statisticName As String = String.Empty
    Private _sum As Double = 0.0
    Private _sumSquares As Double = 0.0
    Private _count As Integer = 0

    Public Sub New(ByVal Name As String)
        _statisticName = Name
    End Sub

    Public ReadOnly Property StatisticName() As String
        Get
            Return _statisticName
        End Get
    End Property

    Public Sub Accumulate(ByVal Value As Double)
        _sum += Value
        _sumSquares += Value * Value
        _count += 1
    End Sub

    Public ReadOnly Property Sum() As Double
        Get
            Return _sum
        End Get
    End Property

    Public ReadOnly Property Average() As Double
        Get
            ' An empty statistic returns 0 rather than dividing by zero.
            If _count > 0 Then
                Return _sum / _count
            End If
            Return 0.0
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return _count
        End Get
    End Property

    Public ReadOnly Property StandardDeviation() As Double
        Get
            Return Math.Sqrt(Variance)
        End Get
    End Property

    Public ReadOnly Property Variance() As Double
        Get
            If _count > 0 Then
                ' Population variance computed as the mean of squares minus the squared mean,
                ' floored at zero against rounding. Values 2 and 4 give 20/2 − 9 = 1, so
                ' StandardDeviation is 1.
                Return Math.Max(0.0, _sumSquares / _count - Average * Average)
            End If
            Return 0.0
        End Get
    End Property

End Class
End Namespace
