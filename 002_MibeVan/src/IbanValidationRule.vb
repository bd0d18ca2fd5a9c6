Imports System.Globalization
Imports System.Windows.Controls

''' <summary>
''' WPF validation rule for bank account input. IsoCcode holds a country code and defaults to an
''' empty string.
''' </summary>
Public Class IbanValidationRule
    Inherits ValidationRule

    Private pvIsoCcode As String = String.Empty
    ''' <summary>
    ''' Gets or sets the ISO code of the country
    ''' </summary>
    ''' <value>The iso c_ code.</value>
    Public Property IsoCcode() As String
        Get
            Return pvIsoCcode
        End Get
        Set(ByVal value As String)
            pvIsoCcode = value
        End Set
    End Property

    ''' <summary>
    ''' Performs validation checks on a value.
    ''' </summary>
    ''' <param name="value">The value from the binding target to check.</param>
    ''' <param name="cultureInfo">The culture to use in this rule.</param>
    ''' <returns>A <see cref="ValidationResult"></see> object.</returns>
    Public Overrides Function Validate(ByVal value As Object, ByVal cultureInfo As CultureInfo) As ValidationResult

        Dim lBankaccount As String = String.Empty

        ' Assigning to the function name sets the result that is returned below: valid unless
        ' the IBAN check (ISO 13616 format, country length, mod 97) or the country code fails.
        Validate = New ValidationResult(True, Nothing)
        If value IsNot Nothing Then
            lBankaccount = value.ToString
        End If

        Dim lResult As IbanNet.ValidationResult = New IbanNet.IbanValidator().Validate(lBankaccount)
        If Not lResult.IsValid Then
            Validate = New ValidationResult(False, lResult.Error.ErrorMessage)
        ElseIf IsoCcode <> String.Empty AndAlso String.Compare(lResult.Country.TwoLetterISORegionName, IsoCcode, True) <> 0 Then
            Validate = New ValidationResult(False, String.Format("The IBAN is not one of country {0}.", IsoCcode))
        End If

        Return Validate

    End Function
End Class
