' Stand-in for TA-Lib's .NET library (TicTacTec.TA.Library.Core), which no registry serves: the
' indicators Smartstock calls, written from their published formulas. As in TA-Lib, each output is
' written from index 0, starting at the first bar with enough history (outBegIdx), outNBElement
' values in all.
Namespace Global.TicTacTec.TA.Library

    Public Class Core

        Public Enum RetCode
            Success
            OutOfRangeStartIndex
        End Enum

        ''' <summary>
        ''' TA-Lib's MAType also has Wma, Dema, Tema, Trima, Kama, Mama and T3. This stub has only
        ''' these two, and AverageSeries treats every value other than Ema as a simple average.
        ''' </summary>
        Public Enum MAType
            Sma
            Ema
        End Enum

        ''' <summary>Simple average of the period ending at each bar; NaN where history is short.</summary>
        Private Shared Function SmaSeries(ByVal x() As Double, ByVal first As Integer, ByVal last As Integer, ByVal period As Integer) As Double()
            Dim result(last) As Double
            For i As Integer = 0 To last
                result(i) = Double.NaN
                If i - period + 1 >= first Then
                    Dim sum As Double = 0
                    For k As Integer = i - period + 1 To i
                        sum += x(k)
                    Next
                    result(i) = sum / period
                End If
            Next
            Return result
        End Function

        ''' <summary>Exponential average from bar first on, seeded with the SMA of its first period.</summary>
        Private Shared Function EmaSeries(ByVal x() As Double, ByVal first As Integer, ByVal last As Integer, ByVal period As Integer) As Double()
            Dim result() As Double = SmaSeries(x, first, last, period)
            Dim k As Double = 2 / (period + 1)
            For i As Integer = first + period To last
                result(i) = (x(i) - result(i - 1)) * k + result(i - 1)
            Next
            Return result
        End Function

        ''' <summary>The average of the given type: EmaSeries or SmaSeries.</summary>
        Private Shared Function AverageSeries(ByVal x() As Double, ByVal first As Integer, ByVal last As Integer, ByVal period As Integer, ByVal type As MAType) As Double()
            Return If(type = MAType.Ema, EmaSeries(x, first, last, period), SmaSeries(x, first, last, period))
        End Function

        ''' <summary>Copies bars lookback (or startIdx) to endIdx of a series into outReal from index 0.</summary>
        Private Shared Function Emit(ByVal series() As Double, ByVal lookback As Integer, ByVal startIdx As Integer, ByVal endIdx As Integer, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outReal() As Double) As RetCode
            ' TA-Lib returns OutOfRangeStartIndex or OutOfRangeEndIndex for a negative or reversed
            ' range, and sets outBegIdx to 0 when it writes nothing. This stub checks neither: it
            ' always returns Success and leaves outBegIdx at the larger of startIdx and the
            ' lookback, even when outNBElement is 0.
            outBegIdx = Math.Max(startIdx, lookback)
            outNBElement = Math.Max(0, endIdx - outBegIdx + 1)
            If outNBElement > 0 Then Array.Copy(series, outBegIdx, outReal, 0, outNBElement)
            Return RetCode.Success
        End Function

        Public Shared Function MovingAverage(ByVal startIdx As Integer, ByVal endIdx As Integer, ByVal inReal() As Double, ByVal optInTimePeriod As Integer, ByVal optInMAType As MAType, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outReal() As Double) As RetCode
            Dim series() As Double = AverageSeries(inReal, 0, endIdx, optInTimePeriod, optInMAType)
            Return Emit(series, optInTimePeriod - 1, startIdx, endIdx, outBegIdx, outNBElement, outReal)
        End Function

        ''' <summary>MACD = EMA(fast) - EMA(slow); signal = EMA(signal) of MACD; hist = MACD - signal.</summary>
        Public Shared Function Macd(ByVal startIdx As Integer, ByVal endIdx As Integer, ByVal inReal() As Double, ByVal optInFastPeriod As Integer, ByVal optInSlowPeriod As Integer, ByVal optInSignalPeriod As Integer, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outMACD() As Double, ByVal outMACDSignal() As Double, ByVal outMACDHist() As Double) As RetCode
            ' TA-Lib swaps the fast and slow periods when the slow one is the shorter. This stub
            ' uses them as given, so the signal's start and the lookback follow optInSlowPeriod
            ' even then.
            Dim fast() As Double = EmaSeries(inReal, 0, endIdx, optInFastPeriod)
            Dim slow() As Double = EmaSeries(inReal, 0, endIdx, optInSlowPeriod)
            Dim line(endIdx), hist(endIdx) As Double
            For i As Integer = 0 To endIdx
                line(i) = fast(i) - slow(i)
            Next
            Dim signal() As Double = EmaSeries(line, optInSlowPeriod - 1, endIdx, optInSignalPeriod)
            For i As Integer = 0 To endIdx
                hist(i) = line(i) - signal(i)
            Next
            Dim lookback As Integer = optInSlowPeriod + optInSignalPeriod - 2
            Emit(line, lookback, startIdx, endIdx, outBegIdx, outNBElement, outMACD)
            Emit(signal, lookback, startIdx, endIdx, outBegIdx, outNBElement, outMACDSignal)
            Return Emit(hist, lookback, startIdx, endIdx, outBegIdx, outNBElement, outMACDHist)
        End Function

        ''' <summary>CCI = (typical price - its SMA) / (0.015 x mean deviation), typical = (H + L + C) / 3.</summary>
        Public Shared Function Cci(ByVal startIdx As Integer, ByVal endIdx As Integer, ByVal inHigh() As Double, ByVal inLow() As Double, ByVal inClose() As Double, ByVal optInTimePeriod As Integer, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outReal() As Double) As RetCode
            Dim typical(endIdx), series(endIdx) As Double
            For i As Integer = 0 To endIdx
                typical(i) = (inHigh(i) + inLow(i) + inClose(i)) / 3
            Next
            Dim average() As Double = SmaSeries(typical, 0, endIdx, optInTimePeriod)
            For i As Integer = optInTimePeriod - 1 To endIdx
                Dim deviation As Double = 0
                For k As Integer = i - optInTimePeriod + 1 To i
                    deviation += Math.Abs(typical(k) - average(i))
                Next
                deviation /= optInTimePeriod
                If deviation <> 0 Then series(i) = (typical(i) - average(i)) / (0.015 * deviation)
            Next
            Return Emit(series, optInTimePeriod - 1, startIdx, endIdx, outBegIdx, outNBElement, outReal)
        End Function

        ''' <summary>
        ''' Slow stochastic: fast %K = 100 x (close - lowest low) / (highest high - lowest low) over
        ''' fastK bars (0 where the range is 0); slow %K is its average over slowK bars and %D the
        ''' average of slow %K over slowD bars.
        ''' </summary>
        Public Shared Function Stoch(ByVal startIdx As Integer, ByVal endIdx As Integer, ByVal inHigh() As Double, ByVal inLow() As Double, ByVal inClose() As Double, ByVal optInFastK_Period As Integer, ByVal optInSlowK_Period As Integer, ByVal optInSlowK_MAType As MAType, ByVal optInSlowD_Period As Integer, ByVal optInSlowD_MAType As MAType, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outSlowK() As Double, ByVal outSlowD() As Double) As RetCode
            Dim fastK(endIdx) As Double
            For i As Integer = optInFastK_Period - 1 To endIdx
                Dim lowest As Double = Double.MaxValue, highest As Double = Double.MinValue
                For k As Integer = i - optInFastK_Period + 1 To i
                    lowest = Math.Min(lowest, inLow(k))
                    highest = Math.Max(highest, inHigh(k))
                Next
                If highest > lowest Then fastK(i) = 100 * (inClose(i) - lowest) / (highest - lowest)
            Next
            Dim first As Integer = optInFastK_Period - 1
            Dim slowK() As Double = AverageSeries(fastK, first, endIdx, optInSlowK_Period, optInSlowK_MAType)
            first += optInSlowK_Period - 1
            Dim slowD() As Double = AverageSeries(slowK, first, endIdx, optInSlowD_Period, optInSlowD_MAType)
            Emit(slowK, first + optInSlowD_Period - 1, startIdx, endIdx, outBegIdx, outNBElement, outSlowK)
            Return Emit(slowD, first + optInSlowD_Period - 1, startIdx, endIdx, outBegIdx, outNBElement, outSlowD)
        End Function

        ''' <summary>ROC = (x / x n bars back - 1) x 100.</summary>
        Public Shared Function Roc(ByVal startIdx As Integer, ByVal endIdx As Integer, ByVal inReal() As Double, ByVal optInTimePeriod As Integer, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outReal() As Double) As RetCode
            Dim series(endIdx) As Double
            For i As Integer = optInTimePeriod To endIdx
                If inReal(i - optInTimePeriod) <> 0 Then series(i) = (inReal(i) / inReal(i - optInTimePeriod) - 1) * 100
            Next
            Return Emit(series, optInTimePeriod, startIdx, endIdx, outBegIdx, outNBElement, outReal)
        End Function

        ''' <summary>RSI = 100 x average gain / (average gain + average loss), with Wilder's smoothing.</summary>
        Public Shared Function Rsi(ByVal startIdx As Integer, ByVal endIdx As Integer, ByVal inReal() As Double, ByVal optInTimePeriod As Integer, ByRef outBegIdx As Integer, ByRef outNBElement As Integer, ByVal outReal() As Double) As RetCode
            Dim series(endIdx) As Double
            Dim gain, loss As Double
            For i As Integer = 1 To endIdx
                Dim change As Double = inReal(i) - inReal(i - 1)
                If i <= optInTimePeriod Then
                    gain += Math.Max(change, 0) / optInTimePeriod
                    loss += Math.Max(-change, 0) / optInTimePeriod
                Else
                    gain = (gain * (optInTimePeriod - 1) + Math.Max(change, 0)) / optInTimePeriod
                    loss = (loss * (optInTimePeriod - 1) + Math.Max(-change, 0)) / optInTimePeriod
                End If
                If i >= optInTimePeriod AndAlso gain + loss <> 0 Then series(i) = 100 * gain / (gain + loss)
            Next
            Return Emit(series, optInTimePeriod, startIdx, endIdx, outBegIdx, outNBElement, outReal)
        End Function
    End Class
End Namespace
