Imports System.Globalization
Namespace Utilidades
Public Class Numeros
    Private Const LOCALE_SDECIMAL = &HE
    ''' <summary>
    ''' These are ANSI entry points. The separator is read from and written to the current user's
    ''' locale, which other programs on the account also use.
    ''' </summary>
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" _
       (ByVal Locale As Integer, ByVal LCTYPE As Integer, _
        ByVal lpLCData As String, ByVal cchData As Integer) As Integer
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" _
       (ByVal Locale As Integer, ByVal LCTYPE As Integer, _
        ByVal lpLCData As String) As Integer
    Private Declare Function GetUserDefaultLCID Lib "kernel32" () As Integer
    Public Property DecimalSeparator() As String
        Get
            Dim Buffersize As Integer, Tmp As String
            Dim intResult As Integer
            Dim L As Integer = GetUserDefaultLCID
            intResult = GetLocaleInfo(L, LOCALE_SDECIMAL, vbNullString, 0)
            ' With a zero buffer, GetLocaleInfo returns the length including the terminating null,
            ' so "," gives 2: the buffer holds both and the separator is the first character.
            Buffersize = intResult - 1
            Tmp = Space(intResult)
            GetLocaleInfo(L, LOCALE_SDECIMAL, Tmp, intResult)
            DecimalSeparator = Left(Tmp, Buffersize)
        End Get
        Set(ByVal value As String)
            ' Only "." or "," is written, and only when it differs from the current value.
            ' ClearCachedData makes CurrentCulture reread the new setting.
            If value <> DecimalSeparator _
                     AndAlso (value = "." Or value = ",") Then
                SetLocaleInfo(GetUserDefaultLCID, LOCALE_SDECIMAL, value)
                CultureInfo.CurrentCulture.ClearCachedData()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rounds num to the nearest multiple of frac, with halves going upward: 7.3 with 0.5 gives
    ''' 7.5, and 7.1 gives 7.0. A frac of 0 returns num unchanged.
    ''' </summary>
    Public Function Redondear(ByVal num As Single, ByVal frac As Single) As Single
        If frac = 0 Then
            Redondear = num
            Exit Function
        End If
        Dim mitad, n As Single
        Dim s As Integer
        mitad = frac / 2
        ' Integer conversion rounds to nearest, so n can be negative; both branches still land on
        ' a multiple of frac. Quotients outside the Integer range throw OverflowException.
        s = num / frac
        n = num - (s * frac)
        Redondear = If(n >= mitad, frac + num - n, num - n)
        Return Redondear
    End Function

    'funcion que me cambie el punto por coma o viceversa para convertirlo a decimal
    Public Function ConviertoDecimal(ByVal value As String, ByVal precision As Integer, Optional ByVal ValorDecimal As String = "") As Object

        Try
            Dim negative = False
            If ValorDecimal = "" Then ValorDecimal = DecimalSeparator
            Dim ci As CultureInfo = System.Globalization.CultureInfo.InvariantCulture
            ' A comma is taken as the decimal point, as "." is in the invariant culture. As a
            ' Single, digits beyond about seven significant figures are lost.
            Dim numero = Convert.ToSingle(value.Replace(",", "."), ci)

            ' A precision of 2 gives "#0.00". The result always uses "." whatever the locale.
            Dim mask As String = "#0."
            For ch As Integer = 1 To precision
                mask &= "0"
            Next

            ' Keeps the minus sign on input that parses to zero, such as "-0".
            If numero = 0 And value.Contains("-") Then
                negative = True
            End If
            value = Format(numero, mask)
            If value.Contains(",") Then
                value = value.Replace(",", ".")
            End If
            If negative Then
                value = "-" & value
            End If
            Return value
        Catch ex As Exception
            ' Unparsable input is retried with the current culture and two decimals, ignoring
            ' precision; a second failure propagates.
            Return Format(CDbl(value), "#0.00")
        End Try
    End Function
End Class
End Namespace
