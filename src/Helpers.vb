Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.CompilerServices

' Small wrappers that the forms call unqualified and that no class declares: conversions, comparisons
' and text joins with Visual Basic's own rules, late-bound member access, file output, and one-step
' accessors of controls, grids, tables and rows. Arguments whose type varies between callers (a
' DataTable or a grid, a Windows Forms control or an editor) are taken As Object and reached late-bound.
Partial Friend Module Helpers

#Region "Conversions"

    ''' <summary>
    ''' Converts with Visual Basic's CDbl rules. Nothing gives 0, and text is parsed by the current
    ''' culture's number format, so the same text can read differently on machines with other
    ''' regional settings. Text that is not a number throws InvalidCastException, and so does
    ''' DBNull.Value. Every helper that follows, down to ParseValue, makes this same call.
    ''' </summary>
    Public Function ToNumber(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    ''' <summary>
    ''' Same call as ToNumber, including the throw on text that is not a number. A caller reading
    ''' free text typed by a user needs ParseVal or an IsNumber check first.
    ''' </summary>
    Public Function ParseNumber(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ValueToNumber(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    ''' <summary>
    ''' Visual Basic converts Boolean True to -1 and False to 0, not to the framework's 1.
    ''' </summary>
    Public Function ObjectToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ToDoubleValue(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ParseObjectNumber(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ParseObjectValue(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ParseObjectDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    ''' <summary>
    ''' A boxed Date throws InvalidCastException here, because CDbl takes no dates.
    ''' </summary>
    Public Function ConvertToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ConvertObjectToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function NumberOf(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function TextToNumber(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    ''' <summary>
    ''' Spaces before and after the digits are accepted, so " 42 " gives 42.
    ''' </summary>
    Public Function TextToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ToNumberObject(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ValueToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    ''' <summary>
    ''' Visual Basic hex text is also read, so "&amp;H10" gives 16.
    ''' </summary>
    Public Function StringToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ParseStringToDouble(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ParseDouble2(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ObjectToNumber(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    Public Function ParseValue(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function

    ''' <summary>
    ''' Decimal keeps exact base-ten digits, so 0.1 plus 0.2 gives exactly 0.3, where the Double
    ''' helpers give 0.30000000000000004. Nothing, text and DBNull follow the same rules as
    ''' ToNumber. Values beyond Decimal's range throw OverflowException.
    ''' </summary>
    Public Function ToAmount(value As Object) As Decimal
        Return Conversions.ToDecimal(value)
    End Function

    ' Val: reads the leading number of the text and gives 0 for none, where the others throw.
    Public Function ParseVal(value As Object) As Double
        ' Val ignores culture: only a period marks decimals, and the first other character ends
        ' the read. So "12.5kg" gives 12.5, "1,5" gives 1 and "abc" gives 0. Spaces between digits
        ' are skipped, so "1 000" gives 1000.
        Return Conversion.Val(value)
    End Function

    ''' <summary>
    ''' Same reading as ParseVal. It accepts input that the ToNumber family rejects, so using both
    ''' on one field lets the same text give 0 in one place and an exception in another.
    ''' </summary>
    Public Function ObjectVal(value As Object) As Double
        Return Conversion.Val(value)
    End Function

    ''' <summary>
    ''' CInt rules. Fractions round half to even, so 2.5 gives 2 and 3.5 gives 4. Text is read as a
    ''' number first, so "7.6" gives 8. Results outside the Integer range throw OverflowException.
    ''' Nothing gives 0, and DBNull throws InvalidCastException. The helpers down to GetIntegerValue
    ''' make this same call.
    ''' </summary>
    Public Function ObjectToInt(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function ToInteger(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function


    ''' <summary>
    ''' Boolean True gives -1 here too, as with the Double helpers.
    ''' </summary>
    Public Function ParseInt(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function ParseInteger(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function ConvertToInteger(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function ConvertObjectToInt(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function TextToInteger(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function IntOf(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    Public Function GetIntegerValue(value As Object) As Integer
        Return Conversions.ToInteger(value)
    End Function

    ''' <summary>
    ''' CStr rules. Nothing comes back as Nothing, and DBNull.Value throws InvalidCastException, so
    ''' a database field needs IsDbNull checked first. Numbers and dates come out in the current
    ''' culture's format. The helpers down to ConvertToString make this same call.
    ''' </summary>
    Public Function ObjectToString(value As Object) As String
        Return Conversions.ToString(value)
    End Function


    Public Function AsText(value As Object) As String
        Return Conversions.ToString(value)
    End Function

    Public Function AsString(value As Object) As String
        Return Conversions.ToString(value)
    End Function

    Public Function ObjectText(value As Object) As String
        Return Conversions.ToString(value)
    End Function


    Public Function ValueText(value As Object) As String
        Return Conversions.ToString(value)
    End Function

    Public Function ConvertObjectToString(value As Object) As String
        Return Conversions.ToString(value)
    End Function

    Public Function ConvertToString(value As Object) As String
        Return Conversions.ToString(value)
    End Function

    ''' <summary>
    ''' Typed Double, so no Nothing or DBNull case can arise. The decimal separator follows the
    ''' current culture, so 1.5 can come out as "1,5", and ToNumber reads that back as 1.5 only
    ''' under a culture that uses a comma for decimals.
    ''' </summary>
    Public Function NumberToString(value As Double) As String
        Return Conversions.ToString(value)
    End Function

    Public Function NumberToText(value As Double) As String
        Return Conversions.ToString(value)
    End Function

    Public Function DoubleToString(value As Double) As String
        Return Conversions.ToString(value)
    End Function


    Public Function ConvertDoubleToString(value As Double) As String
        Return Conversions.ToString(value)
    End Function

    Public Function NumText(value As Double) As String
        Return Conversions.ToString(value)
    End Function

    ''' <summary>
    ''' An Integer gives its plain digits with no group separators, so 1234 gives "1234".
    ''' </summary>
    Public Function IntToText(value As Integer) As String
        Return Conversions.ToString(value)
    End Function

    Public Function ConvertIntToString(value As Integer) As String
        Return Conversions.ToString(value)
    End Function

    Public Function IntegerText(value As Integer) As String
        Return Conversions.ToString(value)
    End Function

    Public Function NumberText(value As Integer) As String
        Return Conversions.ToString(value)
    End Function

    ''' <summary>
    ''' Gives "True" or "False", the words ToBool reads back.
    ''' </summary>
    Public Function BoolToString(value As Boolean) As String
        Return Conversions.ToString(value)
    End Function

    Public Function BooleanToString(value As Boolean) As String
        Return Conversions.ToString(value)
    End Function

    ''' <summary>
    ''' CStr of a Date leaves out any part that is zero. A value at midnight gives only the short
    ''' date; a value whose date part is the first day of year one gives only the time. Any other
    ''' value gives both, in the current culture's patterns.
    ''' </summary>
    Public Function DateToString(value As Date) As String
        Return Conversions.ToString(value)
    End Function

    Public Function DateToText(value As Date) As String
        Return Conversions.ToString(value)
    End Function

    ''' <summary>
    ''' Gives the same CStr text as DateToString. A fixed pattern needs FormatText with a style.
    ''' </summary>
    Public Function FormatDateText(value As Date) As String
        Return Conversions.ToString(value)
    End Function

    Public Function CharToText(value As Char) As String
        Return Conversions.ToString(value)
    End Function

    ''' <summary>
    ''' CBool rules. A nonzero number gives True and zero gives False. "True" or "False" in any case
    ''' is read as such. Numeric text is read as a number first, so "0" gives False and "2" gives
    ''' True. Other text and DBNull throw InvalidCastException; Nothing gives False. The helpers
    ''' down to ToFlag make this same call.
    ''' </summary>
    Public Function ObjectToBool(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    Public Function ToBool(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    Public Function ToBooleanValue(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    Public Function ParseBool(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    Public Function StringToBoolean(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    Public Function ConvertObjectToBool(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    Public Function ToFlag(value As Object) As Boolean
        Return Conversions.ToBoolean(value)
    End Function

    ''' <summary>
    ''' CDate rules. Text is parsed by the current culture's date order, so the same digits can give
    ''' different days on machines set up differently. Nothing gives the zero Date value, and text
    ''' that is not a date throws InvalidCastException.
    ''' </summary>
    Public Function ToDate(value As Object) As Date
        Return Conversions.ToDate(value)
    End Function

    Public Function ToDateValue(value As Object) As Date
        Return Conversions.ToDate(value)
    End Function

    ''' <summary>
    ''' Math.Round rounds half to even, not away from zero, so 2.5 gives 2, 3.5 gives 4 and -2.5
    ''' gives -2. RoundValue and RoundOf make this same call.
    ''' </summary>
    Public Function RoundNumber(value As Double) As Double
        Return Math.Round(value)
    End Function

    Public Function RoundValue(value As Double) As Double
        Return Math.Round(value)
    End Function

    Public Function RoundOf(value As Double) As Double
        Return Math.Round(value)
    End Function

    ''' <summary>
    ''' Math.Abs on a Double never throws; NaN stays NaN.
    ''' </summary>
    Public Function AbsoluteValue(value As Double) As Double
        Return Math.Abs(value)
    End Function

    Public Function AbsValue(value As Double) As Double
        Return Math.Abs(value)
    End Function

    ' A boxed value type is copied, so that the caller's copy cannot be changed through it.
    Public Function CopyObjectValue(value As Object) As Object
        ' A reference-type instance, or Nothing, comes back as it is. The helpers down to
        ' ConvertObject make this same call.
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    Public Function CloneObjectValue(value As Object) As Object
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    Public Function GetObjectCopy(value As Object) As Object
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    Public Function GetObjectValueCopy(value As Object) As Object
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    Public Function ObjectValue(value As Object) As Object
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    Public Function UnwrapValue(value As Object) As Object
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    Public Function ConvertObject(value As Object) As Object
        Return RuntimeHelpers.GetObjectValue(value)
    End Function

    ''' <summary>
    ''' True only for DBNull.Value, a database field's empty marker. Nothing gives False, so a value
    ''' that may be either needs both checks.
    ''' </summary>
    Public Function IsDbNull(value As Object) As Boolean
        Return Information.IsDBNull(value)
    End Function

    Public Function IsDbNullValue(value As Object) As Boolean
        Return Information.IsDBNull(value)
    End Function

    ''' <summary>
    ''' True for numeric types and for text that reads as a number, such as " 12.5 ". "12abc" gives
    ''' False even though ParseVal reads 12 from it.
    ''' </summary>
    Public Function IsNumber(value As Object) As Boolean
        Return Information.IsNumeric(value)
    End Function

    ''' <summary>
    ''' IIf is an ordinary function, so whenTrue and whenFalse are both evaluated before the call.
    ''' IfValue(row IsNot Nothing, row("Name"), "x") still throws when row is Nothing. The result is
    ''' an Object and needs converting back. ChooseValue and ChooseIf make this same call.
    ''' </summary>
    Public Function IfValue(condition As Boolean, whenTrue As Object, whenFalse As Object) As Object
        Return Interaction.IIf(condition, whenTrue, whenFalse)
    End Function

    Public Function ChooseValue(condition As Boolean, whenTrue As Object, whenFalse As Object) As Object
        Return Interaction.IIf(condition, whenTrue, whenFalse)
    End Function

    Public Function ChooseIf(condition As Boolean, whenTrue As Object, whenFalse As Object) As Object
        Return Interaction.IIf(condition, whenTrue, whenFalse)
    End Function

#End Region

#Region "Comparisons and operators on Object (textCompare: True compares text ignoring case)"

    ''' <summary>
    ''' Uses the = operator's rules for Object. Numbers of different types compare by value, a
    ''' number against numeric text converts the text, and Nothing equals both 0 and an empty
    ''' string. With textCompare True, "abc" equals "ABC". The helpers down to ValuesEqual make this
    ''' same call and give a plain Boolean.
    ''' </summary>
    Public Function ObjectsEqual(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ObjectsEqualConditional(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ConditionalEqual(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ConditionalEquals(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ConditionalCompareEqual(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ObjectEquals(left As Object, right As Object, Optional textCompare As Boolean = False) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function IsEqual(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ValueMatches(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    Public Function ValuesEqual(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    ''' <summary>
    ''' The negation under the same rules as ObjectsEqual, so Nothing against 0 gives False.
    ''' </summary>
    Public Function NotEqualConditional(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectNotEqual(left, right, textCompare)
    End Function

    Public Function IsNotEqual(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectNotEqual(left, right, textCompare)
    End Function

    ''' <summary>
    ''' Uses the &gt; operator's rules for Object. Numbers compare by value; text against text
    ''' compares by character codes, or by culture ignoring case when textCompare is True. So "a" is
    ''' greater than "B" by codes (97 against 66), but not with textCompare True. The helpers down
    ''' to IsObjectGreaterThan make this same call.
    ''' </summary>
    Public Function IsGreater(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectGreater(left, right, textCompare)
    End Function

    Public Function IsGreaterConditional(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectGreater(left, right, textCompare)
    End Function

    Public Function ConditionalCompareGreater(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectGreater(left, right, textCompare)
    End Function

    Public Function IsObjectGreaterThan(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectGreater(left, right, textCompare)
    End Function

    ''' <summary>
    ''' Less-than under the same rules as IsGreater. Equal values give False from both.
    ''' </summary>
    Public Function LessConditional(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectLess(left, right, textCompare)
    End Function

    Public Function CompareObjectsLess(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectLess(left, right, textCompare)
    End Function

    ' These give the result as an Object (a Boolean, or DBNull/Nothing rules of the operator), for
    ' callers that combine it further with AndValues, ToBool and the like.
    Public Function CompareObjects(left As Object, right As Object, textCompare As Boolean) As Object
        ' The helpers down to CompareCells make this = call. Their result reaches a Boolean only
        ' through ToBool or an If.
        Return Operators.CompareObjectEqual(left, right, textCompare)
    End Function


    Public Function CompareEqual(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectEqual(left, right, textCompare)
    End Function

    Public Function CompareEquals(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectEqual(left, right, textCompare)
    End Function

    Public Function CompareCells(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectEqual(left, right, textCompare)
    End Function

    ''' <summary>
    ''' CompareObjectWith and ObjectCompare also compute greater-than, whatever their names say. All
    ''' four helpers down to ObjectCompare make this call.
    ''' </summary>
    Public Function CompareGreater(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectGreater(left, right, textCompare)
    End Function

    Public Function CompareObjectGreater(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectGreater(left, right, textCompare)
    End Function

    Public Function CompareObjectWith(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectGreater(left, right, textCompare)
    End Function

    Public Function ObjectCompare(left As Object, right As Object, textCompare As Boolean) As Object
        Return Operators.CompareObjectGreater(left, right, textCompare)
    End Function

    ''' <summary>
    ''' And on Object. Two Booleans give a logical And; two integers give a bitwise And, so 6 And 3
    ''' gives 2. Both operands are already evaluated, unlike AndAlso. AndObject and CombineValues
    ''' make this same call.
    ''' </summary>
    Public Function AndValues(left As Object, right As Object) As Object
        Return Operators.AndObject(left, right)
    End Function

    Public Function AndObject(left As Object, right As Object) As Object
        Return Operators.AndObject(left, right)
    End Function

    Public Function CombineValues(left As Object, right As Object) As Object
        Return Operators.AndObject(left, right)
    End Function

    ''' <summary>
    ''' + on Object. Two numbers add, and two strings join; a number with numeric text adds as
    ''' numbers. So 1 plus "2" gives 3, while "1" plus "2" gives "12".
    ''' </summary>
    Public Function AddValues(left As Object, right As Object) As Object
        Return Operators.AddObject(left, right)
    End Function

    ''' <summary>
    ''' &amp; on Object. Both sides become text first, so 1 and 2 give "12", and Nothing counts as
    ''' empty.
    ''' </summary>
    Public Function JoinValues(left As Object, right As Object) As Object
        Return Operators.ConcatenateObject(left, right)
    End Function

    ''' <summary>
    ''' Not on Object. A Boolean is inverted; an integer has its bits flipped, so 0 gives -1 and 1
    ''' gives -2. The helpers down to InvertValue make this same call.
    ''' </summary>
    Public Function NotObject(value As Object) As Object
        Return Operators.NotObject(value)
    End Function

    Public Function NegateValue(value As Object) As Object
        Return Operators.NotObject(value)
    End Function

    Public Function InvertObject(value As Object) As Object
        Return Operators.NotObject(value)
    End Function

    Public Function InvertValue(value As Object) As Object
        Return Operators.NotObject(value)
    End Function

    ' -1, 0 or 1, by the text rule when textCompare is True, else by character codes.
    Public Function CompareText(left As String, right As String, textCompare As Boolean) As Integer
        ' Nothing compares equal to an empty string here, as with the = operator. CompareTexts
        ' makes this same call.
        Return Operators.CompareString(left, right, textCompare)
    End Function

    Public Function CompareTexts(left As String, right As String, textCompare As Boolean) As Integer
        Return Operators.CompareString(left, right, textCompare)
    End Function

    ''' <summary>
    ''' Ordinal and case-sensitive, with no textCompare option: "a" and "A" differ. Nothing equals
    ''' only Nothing, not an empty string, unlike ObjectsEqual. The helpers down to TextMatches make
    ''' this same call.
    ''' </summary>
    Public Function IsTextEqual(left As String, right As String) As Boolean
        Return String.Equals(left, right)
    End Function

    Public Function StringsEqual(left As String, right As String) As Boolean
        Return String.Equals(left, right)
    End Function

    Public Function EqualStrings(left As String, right As String) As Boolean
        Return String.Equals(left, right)
    End Function

    Public Function IsSameText(left As String, right As String) As Boolean
        Return String.Equals(left, right)
    End Function

    Public Function TextMatches(left As String, right As String) As Boolean
        Return String.Equals(left, right)
    End Function

    ''' <summary>
    ''' Reference identity. Two boxed copies of one number are distinct objects, so IsSameObject(5,
    ''' 5) gives False. For controls and forms it tells whether both arguments are one instance.
    ''' </summary>
    Public Function IsSameObject(left As Object, right As Object) As Boolean
        Return left Is right
    End Function

    Public Function IsSameControl(left As Object, right As Object) As Boolean
        Return left Is right
    End Function

#End Region

#Region "Text"

    ''' <summary>
    ''' &amp; on String treats Nothing as empty, so a Nothing part never throws. The helpers down to
    ''' AppendText join two strings this way.
    ''' </summary>
    Public Function ConcatText(first As String, second As String) As String
        Return first & second
    End Function

    Public Function Join2(first As String, second As String) As String
        Return first & second
    End Function

    Public Function JoinTwo(first As String, second As String) As String
        Return first & second
    End Function

    Public Function JoinText(first As String, second As String) As String
        Return first & second
    End Function

    Public Function ConcatTwoStrings(first As String, second As String) As String
        Return first & second
    End Function

    Public Function Concat2(first As String, second As String) As String
        Return first & second
    End Function

    Public Function AppendText(first As String, second As String) As String
        Return first & second
    End Function

    ''' <summary>
    ''' Three parts, same Nothing rule. The helpers down to Concat3 make this same join.
    ''' </summary>
    Public Function JoinThree(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    Public Function JoinText3(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    Public Function ConcatenateThree(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    Public Function JoinThreeStrings(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    Public Function ConcatThreeStrings(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    Public Function Concat3(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    ''' <summary>
    ''' Four parts, same Nothing rule. The helpers down to Concat4 make this same join.
    ''' </summary>
    Public Function JoinFour(first As String, second As String, third As String, fourth As String) As String
        Return first & second & third & fourth
    End Function

    Public Function ConcatenateFour(first As String, second As String, third As String, fourth As String) As String
        Return first & second & third & fourth
    End Function

    Public Function JoinFourTexts(first As String, second As String, third As String, fourth As String) As String
        Return first & second & third & fourth
    End Function

    Public Function JoinFourStrings(first As String, second As String, third As String, fourth As String) As String
        Return first & second & third & fourth
    End Function

    Public Function ConcatFourStrings(first As String, second As String, third As String, fourth As String) As String
        Return first & second & third & fourth
    End Function

    Public Function Concat4(first As String, second As String, third As String, fourth As String) As String
        Return first & second & third & fourth
    End Function

    ''' <summary>
    ''' String.Concat over the ParamArray counts Nothing elements as empty. A call with one String
    ''' and then a String array binds to the separator overload below, not to this one.
    ''' </summary>
    Public Function JoinStrings(ParamArray parts As String()) As String
        Return String.Concat(parts)
    End Function

    Public Function JoinAll(ParamArray parts As String()) As String
        Return String.Concat(parts)
    End Function

    Public Function JoinTexts(ParamArray parts As String()) As String
        Return String.Concat(parts)
    End Function

    Public Function ConcatenateStrings(ParamArray parts As String()) As String
        Return String.Concat(parts)
    End Function

    Public Function ConcatStringArray(ParamArray parts As String()) As String
        Return String.Concat(parts)
    End Function

    Public Function ConcatArray(ParamArray parts As String()) As String
        Return String.Concat(parts)
    End Function

    ''' <summary>
    ''' A call with exactly one String and one String array binds here, so the string goes between
    ''' the items: "," with {"a", "b", "c"} gives "a,b,c". A Nothing separator joins with nothing
    ''' between the items. A Nothing array throws ArgumentNullException.
    ''' </summary>
    Public Function JoinStrings(separator As String, values As String()) As String
        Return String.Join(separator, values)
    End Function

    ''' <summary>
    ''' Space throws ArgumentException for a negative count.
    ''' </summary>
    Public Function Spaces(count As Integer) As String
        Return Strings.Space(count)
    End Function

    ''' <summary>
    ''' StrDup repeats only the first character of text, so RepeatText(3, "ab") gives "aaa". A
    ''' negative count throws ArgumentException.
    ''' </summary>
    Public Function RepeatText(count As Integer, text As String) As String
        Return Strings.StrDup(count, text)
    End Function

    ''' <summary>
    ''' Left never throws on short text: Left("abc", 5) gives "abc", and a Nothing text gives an
    ''' empty string. Only a negative length throws ArgumentException. TruncateText and ClipText
    ''' make this same call.
    ''' </summary>
    Public Function LeftText(text As String, length As Integer) As String
        Return Strings.Left(text, length)
    End Function

    Public Function TruncateText(text As String, length As Integer) As String
        Return Strings.Left(text, length)
    End Function

    Public Function ClipText(text As String, length As Integer) As String
        Return Strings.Left(text, length)
    End Function

    ' Mid: the rest of the text from a one-based position (Substring counts from zero).
    Public Function Substring(text As String, start As Integer, length As Integer) As String
        ' Calls String.Substring directly, so start counts from zero: Substring("abcdef", 2, 3)
        ' gives "cde". A start or length running past the end throws ArgumentOutOfRangeException,
        ' and a Nothing text throws NullReferenceException.
        Return text.Substring(start, length)
    End Function

    ''' <summary>
    ''' Mid counts from one, so SubstringFrom("abcdef", 3) gives "cdef". A start below 1 throws
    ''' ArgumentException. GetSubstringFrom makes this same call.
    ''' </summary>
    Public Function SubstringFrom(text As String, start As Integer) As String
        Return Strings.Mid(text, start)
    End Function

    Public Function GetSubstringFrom(text As String, start As Integer) As String
        Return Strings.Mid(text, start)
    End Function

    ''' <summary>
    ''' Trim removes spaces at both ends, and a Nothing text gives an empty string rather than
    ''' throwing. TrimValue makes this same call.
    ''' </summary>
    Public Function TrimString(text As String) As String
        Return Strings.Trim(text)
    End Function

    Public Function TrimValue(text As String) As String
        Return Strings.Trim(text)
    End Function

    ''' <summary>
    ''' Len of Nothing gives 0, where the Length property would throw. LengthOf and GetLength make
    ''' this same call.
    ''' </summary>
    Public Function TextLength(text As String) As Integer
        Return Strings.Len(text)
    End Function

    Public Function LengthOf(text As String) As Integer
        Return Strings.Len(text)
    End Function

    Public Function GetLength(text As String) As Integer
        Return Strings.Len(text)
    End Function

    ''' <summary>
    ''' String.Contains is ordinal and case-sensitive. A Nothing text throws NullReferenceException,
    ''' and a Nothing part throws ArgumentNullException.
    ''' </summary>
    Public Function ContainsText(text As String, part As String) As Boolean
        Return text.Contains(part)
    End Function

    ''' <summary>
    ''' StartsWith with one argument compares by the current culture, case-sensitively. The same
    ''' Nothing arguments throw as in ContainsText.
    ''' </summary>
    Public Function StartsWithText(text As String, prefix As String) As Boolean
        Return text.StartsWith(prefix)
    End Function

    ''' <summary>
    ''' AscW gives the UTF-16 code, so "A"c gives 65. CharToCode makes this same call.
    ''' </summary>
    Public Function CharCode(value As Char) As Integer
        Return Strings.AscW(value)
    End Function

    Public Function CharToCode(value As Char) As Integer
        Return Strings.AscW(value)
    End Function

    ''' <summary>
    ''' Format applies a format string, so FormatText(1234.5, "0.00") gives 1234.50, with the
    ''' decimal separator of the current culture. FormatAs and FormatFilter make this same call.
    ''' </summary>
    Public Function FormatText(value As Object, style As String) As String
        Return Strings.Format(value, style)
    End Function

    Public Function FormatAs(value As Object, style As String) As String
        Return Strings.Format(value, style)
    End Function

    Public Function FormatFilter(value As Object, style As String) As String
        Return Strings.Format(value, style)
    End Function

#End Region

#Region "Late-bound member access"

    ''' <summary>
    ''' Resolves memberName on instance at run time, as obj.Member compiles when the type is Object.
    ''' type names the class for a shared member when instance is Nothing. Arguments go in order, or
    ''' by argumentNames. copyBack marks the arguments whose ByRef changes are written back into the
    ''' array. An unknown member throws MissingMemberException. The three get helpers make this same
    ''' call.
    ''' </summary>
    Public Function LateGetMember(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type(), copyBack As Boolean()) As Object
        Return NewLateBinding.LateGet(instance, type, memberName, arguments, argumentNames, typeArguments, copyBack)
    End Function

    Public Function GetMemberLate(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type(), copyBack As Boolean()) As Object
        Return NewLateBinding.LateGet(instance, type, memberName, arguments, argumentNames, typeArguments, copyBack)
    End Function

    Public Function LateGetValue(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type(), copyBack As Boolean()) As Object
        Return NewLateBinding.LateGet(instance, type, memberName, arguments, argumentNames, typeArguments, copyBack)
    End Function

    ''' <summary>
    ''' Assigns a property or field by name. For an indexed property, the last element of arguments
    ''' is the value and the earlier ones are its index. The four set helpers make this same call.
    ''' </summary>
    Public Sub LateSetMember(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub

    Public Sub SetMemberLate(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub

    Public Sub LateSet(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub

    Public Sub LateSetValue(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type())
        NewLateBinding.LateSet(instance, type, memberName, arguments, argumentNames, typeArguments)
    End Sub

    ''' <summary>
    ''' Invokes a method by name, with the argument, name and copyBack handling of LateGetMember.
    ''' ignoreReturn tells the binder that the result is not used.
    ''' </summary>
    Public Function LateCallMember(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type(), copyBack As Boolean(), ignoreReturn As Boolean) As Object
        Return NewLateBinding.LateCall(instance, type, memberName, arguments, argumentNames, typeArguments, copyBack, ignoreReturn)
    End Function

#End Region

#Region "Files, shell, input and the machine"

    ''' <summary>
    ''' FreeFile gives a file number from 1 to 255 that FileOpen is not using. It does not reserve
    ''' the number, so two calls before an OpenFile give the same number.
    ''' </summary>
    Public Function NextFileNumber() As Integer
        Return FileSystem.FreeFile()
    End Function

    ''' <summary>
    ''' Opens fileName under fileNumber. OpenMode.Output empties an existing file, and Append writes
    ''' after its end. The number stays in use until CloseFiles releases it.
    ''' </summary>
    Public Sub OpenFile(fileNumber As Integer, fileName As String, mode As OpenMode, access As OpenAccess, share As OpenShare, recordLength As Integer)
        FileSystem.FileOpen(fileNumber, fileName, mode, access, share, recordLength)
    End Sub

    ''' <summary>
    ''' PrintLine writes the values in print zones and ends the line; with no values it writes a
    ''' blank line.
    ''' </summary>
    Public Sub PrintLineTo(fileNumber As Integer, ParamArray output As Object())
        FileSystem.PrintLine(fileNumber, output)
    End Sub

    ''' <summary>
    ''' With no numbers, FileClose closes every file opened through FileOpen; otherwise only the
    ''' numbers listed.
    ''' </summary>
    Public Sub CloseFiles(ParamArray fileNumbers As Integer())
        FileSystem.FileClose(fileNumbers)
    End Sub

    ''' <summary>
    ''' With wait False, Shell returns the process ID at once. With wait True, it waits up to
    ''' timeout milliseconds (-1 for no limit) and returns 0 if the program ended in that time, or
    ''' its ID if not.
    ''' </summary>
    Public Function RunShell(pathName As String, style As AppWinStyle, wait As Boolean, timeout As Integer) As Integer
        Return Interaction.Shell(pathName, style, wait, timeout)
    End Function

    ''' <summary>
    ''' SendKeys.Send posts keystrokes to the active window, not to a chosen control, so focus has
    ''' to be set first. +, ^, %, ~ and braces are key codes; a literal plus is written {+}.
    ''' </summary>
    Public Sub SendKeysText(keys As String)
        SendKeys.Send(keys)
    End Sub

    ''' <summary>
    ''' InputBox blocks until closed and returns the typed text. xPos and yPos place the box in
    ''' twips from the screen's top left. The helpers down to LookupFieldValue make this same call.
    ''' </summary>
    Public Function PromptInput(prompt As String, title As String, defaultResponse As String, xPos As Integer, yPos As Integer) As String
        Return Interaction.InputBox(prompt, title, defaultResponse, xPos, yPos)
    End Function

    Public Function InputBoxText(prompt As String, title As String, defaultResponse As String, xPos As Integer, yPos As Integer) As String
        Return Interaction.InputBox(prompt, title, defaultResponse, xPos, yPos)
    End Function

    Public Function GetQueryValue(prompt As String, title As String, defaultResponse As String, xPos As Integer, yPos As Integer) As String
        Return Interaction.InputBox(prompt, title, defaultResponse, xPos, yPos)
    End Function

    Public Function LookupFieldValue(prompt As String, title As String, defaultResponse As String, xPos As Integer, yPos As Integer) As String
        Return Interaction.InputBox(prompt, title, defaultResponse, xPos, yPos)
    End Function

    ''' <summary>
    ''' MsgBox returns the button pressed. buttons combines a button set with icon flags, as in
    ''' MsgBoxStyle.YesNo Or MsgBoxStyle.Question, and title is shown as text. ShowConfirm makes
    ''' this same call.
    ''' </summary>
    Public Function AskUser(prompt As String, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
        Return Interaction.MsgBox(prompt, buttons, title)
    End Function

    Public Function ShowConfirm(prompt As String, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
        Return Interaction.MsgBox(prompt, buttons, title)
    End Function

    ''' <summary>
    ''' Shows one OK button and reports nothing about how the box was closed.
    ''' </summary>
    Public Sub ShowInfoMessage(text As String, caption As String)
        MessageBox.Show(text, caption)
    End Sub

    ''' <summary>
    ''' StartupPath is the folder of the running executable, with no trailing separator, so a
    ''' separator goes between it and any file name.
    ''' </summary>
    Public Function CrystalReportAppPath() As String
        Return Application.StartupPath
    End Function

    ''' <summary>
    ''' The machine's local date and time together.
    ''' </summary>
    Public Function CurrentDate() As Date
        Return DateAndTime.Now
    End Function

    ''' <summary>
    ''' Name is read late-bound from whatever object is passed. ComputerName and GetMachineName make
    ''' this same call.
    ''' </summary>
    Public Function GetComputerName(computer As Object) As String
        Return computer.Name
    End Function

    Public Function ComputerName(computer As Object) As String
        Return computer.Name
    End Function

    Public Function GetMachineName(computer As Object) As String
        Return computer.Name
    End Function

    ''' <summary>
    ''' Gives Shift, Ctrl and Alt as held at the moment of the call, not when the event being
    ''' handled began.
    ''' </summary>
    Public Function GetModifierKeys() As Keys
        Return Control.ModifierKeys
    End Function

    Public Function GetCurrentCulture() As Globalization.CultureInfo
        Return Globalization.CultureInfo.CurrentCulture
    End Function

    Public Function GetDateTimeFormat(culture As Globalization.CultureInfo) As Globalization.DateTimeFormatInfo
        Return culture.DateTimeFormat
    End Function

    ''' <summary>
    ''' The culture's short date pattern, such as "M/d/yyyy" under en-US. It follows the user's
    ''' regional settings.
    ''' </summary>
    Public Function GetShortDatePattern(format As Globalization.DateTimeFormatInfo) As String
        Return format.ShortDatePattern
    End Function

    ''' <summary>
    ''' System colours follow the user's theme and are read again on each call.
    ''' </summary>
    Public Function GetHighlightColor() As Color
        Return SystemColors.Highlight
    End Function

    Public Function GetHighlightTextColor() As Color
        Return SystemColors.HighlightText
    End Function

    Public Function GetWindowTextColor() As Color
        Return SystemColors.WindowText
    End Function

    ''' <summary>
    ''' Sets the Err object to ex, the state that Err.Number and Err.Description then report.
    ''' </summary>
    Public Sub SetProjectError(ex As Exception)
        ProjectData.SetProjectError(ex)
    End Sub

#End Region

#Region "Tables, rows and fields (DataSet, DataTable, DataRow; grids' rows alike)"

    ''' <summary>
    ''' The data set's live table collection: tables added or removed through it change the data set
    ''' itself.
    ''' </summary>
    Public Function DataSetTables(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function

    Public Function GetDataSetTables(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function

    Public Function GetTableCollection(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function

    ''' <summary>
    ''' Counts from zero; an index outside the collection throws IndexOutOfRangeException. The three
    ''' helpers after it make this same call.
    ''' </summary>
    Public Function GetDataTable(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function

    Public Function TableAt(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function

    Public Function GetTableByIndex(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function

    Public Function GetDataTableAt(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function

    ''' <summary>
    ''' A missing name gives Nothing rather than throwing. The match ignores case unless two tables
    ''' differ only by case.
    ''' </summary>
    Public Function GetTableByName(tables As DataTableCollection, name As String) As DataTable
        Return tables(name)
    End Function

    ' The rows of a DataTable, or of a DataGridView.
    Public Function GetDataRows(source As Object) As Object
        ' Rows is read late-bound, so a DataTable gives its DataRowCollection and a DataGridView
        ' its DataGridViewRowCollection. An object with no Rows member throws
        ' MissingMemberException.
        Return source.Rows
    End Function

    Public Function TableRows(source As Object) As Object
        Return source.Rows
    End Function

    Public Function GetTableRows(source As Object) As Object
        Return source.Rows
    End Function

    ' The item at a zero-based index of any indexed list: rows, cells, columns, tables.
    Public Function GetDataRow(items As Object, index As Integer) As Object
        ' items(index) calls the default indexed property late-bound. Past the end, a
        ' DataRowCollection throws IndexOutOfRangeException and a grid's collections throw
        ' ArgumentOutOfRangeException. The helpers down to GetRowValueAt make this same call.
        Return items(index)
    End Function

    Public Function GetRowByIndex(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetDataRowAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function TableRowAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetRowAtIndex(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetGridRowAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetGridRow(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GridRow(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function RowAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GridRowAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function CellAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetColumnAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetColumnAtIndex(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetGridColumnByIndex(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetDataRowValueAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    Public Function GetRowValueAt(items As Object, index As Integer) As Object
        Return items(index)
    End Function

    ' The item of a row, a cell list or a column list by its name.
    Public Function GetRowField(items As Object, name As String) As Object
        ' A name missing from a DataRow or from a DataGridViewRow's cells throws
        ' ArgumentException; a DataColumnCollection gives Nothing instead. An empty database field
        ' comes back as DBNull.Value, not Nothing. The helpers down to GetLookUpColumn make this
        ' same call.
        Return items(name)
    End Function

    Public Function GetFieldValue(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetRowFieldValue(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetDataRowValue(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetRowValueByName(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetField(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function FieldValue(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetCell(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function CellNamed(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function RowCell(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetColumnByName(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function ColumnNamed(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetGridColumn(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetLookUpColumnByName(items As Object, name As String) As Object
        Return items(name)
    End Function

    Public Function GetLookUpColumn(items As Object, name As String) As Object
        Return items(name)
    End Function

    ''' <summary>
    ''' Searches only the container's direct children, matching Name without regard to case; no
    ''' match gives Nothing.
    ''' </summary>
    Public Function GetControlByName(container As Object, name As String) As Object
        Return container.Controls(name)
    End Function

    ' A Crystal report's parameter field by its name (or index).
    Public Function GetParameterField(fields As Object, key As Object) As Object
        ' The key keeps its run-time type, so a String looks up by name and an Integer by
        ' position.
        Return fields(key)
    End Function

    ''' <summary>
    ''' A value the column's type cannot hold throws ArgumentException. A row that was unchanged
    ''' gets RowState Modified.
    ''' </summary>
    Public Sub SetRowFieldValue(row As DataRow, name As String, value As Object)
        row(name) = value
    End Sub

    ' The number of items of a list, an array or a grid's rows; for a grid view, its row count.
    Public Function GetCollectionCount(items As Object) As Integer
        ' Counts through CountOf, as do all the helpers down to GetBaseCount, whatever their names
        ' say of rows, columns or selections.
        Return CountOf(items)
    End Function

    Public Function TableRowCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GetTableRowCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function CountTableRows(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function CountRows(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function RowCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GridRowCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GetGridRowCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GetRowTotal(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GetListCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GetColumnCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function CountColumns(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function SelectionCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function CountSelected(items As Object) As Integer
        Return CountOf(items)
    End Function

    Public Function GetBaseCount(items As Object) As Integer
        Return CountOf(items)
    End Function

    ''' <summary>
    ''' Any ICollection gives its Count: a DataRowCollection, an array, a grid's row collection or a
    ''' selection. Anything else is asked for RowCount late-bound. A DataGridView that lets users
    ''' add rows counts its new-row placeholder, so 3 data rows report 4. An object with neither
    ''' member throws MissingMemberException.
    ''' </summary>
    Private Function CountOf(items As Object) As Integer
        If TypeOf items Is ICollection Then Return DirectCast(items, ICollection).Count
        Return items.RowCount
    End Function

    ''' <summary>
    ''' The table's live column collection. GetTableColumns and GetDataColumns make this same call.
    ''' </summary>
    Public Function GetColumnCollection(table As DataTable) As DataColumnCollection
        Return table.Columns
    End Function

    Public Function GetTableColumns(table As DataTable) As DataColumnCollection
        Return table.Columns
    End Function

    Public Function GetDataColumns(table As DataTable) As DataColumnCollection
        Return table.Columns
    End Function

    ''' <summary>
    ''' Each call starts a fresh enumeration before the first item, so MoveNext must run before
    ''' Current.
    ''' </summary>
    Public Function GetEnumerator(items As IEnumerable) As IEnumerator
        Return items.GetEnumerator()
    End Function

    ''' <summary>
    ''' Clear is called late-bound, so any object with a parameterless Clear works. On the rows of a
    ''' data-bound DataGridView it throws InvalidOperationException.
    ''' </summary>
    Public Sub ClearCollection(items As Object)
        items.Clear()
    End Sub

    ''' <summary>
    ''' Compute evaluates an aggregate over the rows the filter selects, for example "Sum(Amount)"
    ''' with "Qty &gt; 0". With no matching row, Sum gives DBNull.Value, which ToNumber cannot
    ''' convert, so IsDbNull comes first.
    ''' </summary>
    Public Function ComputeTableExpression(table As DataTable, expression As String, filter As String) As Object
        Return table.Compute(expression, filter)
    End Function

    Public Function NewDataSet() As DataSet
        Return New DataSet()
    End Function

    ''' <summary>
    ''' A view with no table; it shows no rows until its Table is set.
    ''' </summary>
    Public Function CreateDataView() As DataView
        Return New DataView()
    End Function

    ''' <summary>
    ''' DefaultView is shared by every user of the table, so a RowFilter or Sort set through it also
    ''' changes grids bound to the table.
    ''' </summary>
    Public Function TableView(table As DataTable) As DataView
        Return table.DefaultView
    End Function

    ''' <summary>
    ''' ToTable copies the rows the view currently shows, in its sort order, into a new table
    ''' independent of the source. The helpers down to ConvertViewToTable make this same call.
    ''' </summary>
    Public Function ToDataTable(view As DataView) As DataTable
        Return view.ToTable()
    End Function

    Public Function tableToCheck(view As DataView) As DataTable
        Return view.ToTable()
    End Function

    Public Function ConvertViewToTable(view As DataView) As DataTable
        Return view.ToTable()
    End Function

    ''' <summary>
    ''' The sequence reads the live table, so rows added before it is enumerated are included.
    ''' </summary>
    Public Function AsRowEnumerable(table As DataTable) As EnumerableRowCollection(Of DataRow)
        Return table.AsEnumerable()
    End Function

    ''' <summary>
    ''' Reset removes every table, relation and constraint, so the schema goes as well as the rows.
    ''' </summary>
    Public Sub ResetDataSet(data As DataSet)
        data.Reset()
    End Sub

    ''' <summary>
    ''' DataSetKill and DisposeDataSet both dispose the data set; it should not be used after
    ''' either.
    ''' </summary>
    Public Sub DataSetKill(data As DataSet)
        data.Dispose()
    End Sub

    Public Sub DisposeDataSet(data As DataSet)
        data.Dispose()
    End Sub

    ''' <summary>
    ''' Values fill the columns in order. Fewer values leave the remaining columns at their
    ''' defaults; more throw ArgumentException. AddValuesRow makes this same call.
    ''' </summary>
    Public Sub AddTableRow(rows As DataRowCollection, values As Object())
        rows.Add(values)
    End Sub

    Public Sub AddValuesRow(rows As DataRowCollection, values As Object())
        rows.Add(values)
    End Sub

    ''' <summary>
    ''' ImportRow copies the row with its values and RowState, matching columns by name and dropping
    ''' any the table lacks. The source row stays in its own table. ImportTableRow makes this same
    ''' call.
    ''' </summary>
    Public Sub ImportRow(table As DataTable, row As DataRow)
        table.ImportRow(row)
    End Sub

    Public Sub ImportTableRow(table As DataTable, row As DataRow)
        table.ImportRow(row)
    End Sub

    ''' <summary>
    ''' BeginEdit holds back validation and change events until FinishRow's EndEdit, so the two
    ''' calls pair.
    ''' </summary>
    Public Sub PrepareRow(row As DataRow)
        row.BeginEdit()
    End Sub

    Public Sub FinishRow(row As DataRow)
        row.EndEdit()
    End Sub

#End Region

#Region "DataGridView"

    ''' <summary>
    ''' The grid's live row collection; GridRows makes this same call.
    ''' </summary>
    Public Function GetGridRows(grid As DataGridView) As DataGridViewRowCollection
        Return grid.Rows
    End Function

    Public Function GridRows(grid As DataGridView) As DataGridViewRowCollection
        Return grid.Rows
    End Function

    Public Function GetDataGridColumns(grid As DataGridView) As DataGridViewColumnCollection
        Return grid.Columns
    End Function

    Public Function GridColumns(grid As DataGridView) As DataGridViewColumnCollection
        Return grid.Columns
    End Function

    Public Function GetCells(row As DataGridViewRow) As DataGridViewCellCollection
        Return row.Cells
    End Function

    Public Function RowCells(row As DataGridViewRow) As DataGridViewCellCollection
        Return row.Cells
    End Function

    Public Function CellsOf(row As DataGridViewRow) As DataGridViewCellCollection
        Return row.Cells
    End Function

    ''' <summary>
    ''' Value is the stored value, not the formatted text shown, and a bound grid can hold
    ''' DBNull.Value.
    ''' </summary>
    Public Function CellValue(cell As DataGridViewCell) As Object
        Return cell.Value
    End Function

    Public Function CellData(cell As DataGridViewCell) As Object
        Return cell.Value
    End Function

    ''' <summary>
    ''' On a bound row, the new value goes through to the data source.
    ''' </summary>
    Public Sub SetCellValue(cell As DataGridViewCell, value As Object)
        cell.Value = value
    End Sub

    Public Sub SetCellSelected(cell As DataGridViewCell, selected As Boolean)
        cell.Selected = selected
    End Sub

    ''' <summary>
    ''' The index of the cell's column within Columns, which can differ from the display order.
    ''' </summary>
    Public Function GetColumnIndex(cell As DataGridViewCell) As Integer
        Return cell.ColumnIndex
    End Function

    ''' <summary>
    ''' CurrentRow is Nothing when the grid has no current cell, as when it has no rows. The three
    ''' helpers down to GetCurrentGridRow make this same call.
    ''' </summary>
    Public Function CurrentGridRow(grid As DataGridView) As DataGridViewRow
        Return grid.CurrentRow
    End Function

    Public Function CurrentRowOf(grid As DataGridView) As DataGridViewRow
        Return grid.CurrentRow
    End Function

    Public Function GetCurrentGridRow(grid As DataGridView) As DataGridViewRow
        Return grid.CurrentRow
    End Function

    ''' <summary>
    ''' Nothing when no cell is current.
    ''' </summary>
    Public Function GetCurrentCell(grid As DataGridView) As DataGridViewCell
        Return grid.CurrentCell
    End Function

    ''' <summary>
    ''' Counts only whole rows selected, as in full-row selection; cells selected one by one do not
    ''' count.
    ''' </summary>
    Public Function GetSelection(grid As DataGridView) As DataGridViewSelectedRowCollection
        Return grid.SelectedRows
    End Function

    ''' <summary>
    ''' Index is -1 for a band not yet in a grid.
    ''' </summary>
    Public Function GetBandIndex(band As DataGridViewBand) As Integer
        Return band.Index
    End Function

    ''' <summary>
    ''' Adds one empty row and returns its index. On a data-bound grid it throws
    ''' InvalidOperationException.
    ''' </summary>
    Public Function AddGridRow(rows As DataGridViewRowCollection) As Integer
        Return rows.Add()
    End Function

    ''' <summary>
    ''' Adds count empty rows and returns the index of the last one added.
    ''' </summary>
    Public Function AddRows(rows As DataGridViewRowCollection, count As Integer) As Integer
        Return rows.Add(count)
    End Function

    ' Clears the rows of a grid, a table or a list.
    Public Sub ClearRows(items As Object)
        ' Late-bound, so each kind of collection runs its own Clear. The helpers down to
        ' ResetColumns make this same call.
        items.Clear()
    End Sub

    Public Sub ClearGridRows(items As Object)
        items.Clear()
    End Sub

    Public Sub ClearItems(items As Object)
        items.Clear()
    End Sub

    Public Sub ResetColumns(items As Object)
        items.Clear()
    End Sub

    ''' <summary>
    ''' Columns are added in array order; a column already in a grid throws
    ''' InvalidOperationException.
    ''' </summary>
    Public Sub AddColumns(columns As DataGridViewColumnCollection, items As DataGridViewColumn())
        columns.AddRange(items)
    End Sub

    ''' <summary>
    ''' Hides the row or column without removing it, so its values can still be read. SetColumnState
    ''' makes this same assignment.
    ''' </summary>
    Public Sub SetBandVisible(band As DataGridViewBand, visible As Boolean)
        band.Visible = visible
    End Sub

    Public Sub SetColumnState(band As DataGridViewBand, visible As Boolean)
        band.Visible = visible
    End Sub

    ''' <summary>
    ''' Changes only the caption; the column's Name, by which cells are looked up, stays the same.
    ''' The two helpers after it make this same assignment.
    ''' </summary>
    Public Sub SetHeaderText(column As DataGridViewColumn, text As String)
        column.HeaderText = text
    End Sub

    Public Sub SetColumnHeader(column As DataGridViewColumn, text As String)
        column.HeaderText = text
    End Sub

    Public Sub SetColumnText(column As DataGridViewColumn, text As String)
        column.HeaderText = text
    End Sub

    ''' <summary>
    ''' The column's own style object, so a change to it restyles the whole column.
    ''' </summary>
    Public Function GetCellStyle(column As DataGridViewColumn) As DataGridViewCellStyle
        Return column.DefaultCellStyle
    End Function

    Public Sub SetAlignment(style As DataGridViewCellStyle, alignment As DataGridViewContentAlignment)
        style.Alignment = alignment
    End Sub

    Public Sub SetCellAlignment(style As DataGridViewCellStyle, alignment As DataGridViewContentAlignment)
        style.Alignment = alignment
    End Sub

    ''' <summary>
    ''' Each setter changes one property of the style object, which shows on every column or grid
    ''' using that object.
    ''' </summary>
    Public Sub SetCellBackColor(style As DataGridViewCellStyle, color As Color)
        style.BackColor = color
    End Sub

    Public Sub SetCellForeColor(style As DataGridViewCellStyle, color As Color)
        style.ForeColor = color
    End Sub

    Public Sub SetCellFont(style As DataGridViewCellStyle, font As Font)
        style.Font = font
    End Sub

    Public Sub SetCellWrapMode(style As DataGridViewCellStyle, mode As DataGridViewTriState)
        style.WrapMode = mode
    End Sub

    Public Sub SetSelectionBackColor(style As DataGridViewCellStyle, color As Color)
        style.SelectionBackColor = color
    End Sub

    Public Sub SetSelectionForeColor(style As DataGridViewCellStyle, color As Color)
        style.SelectionForeColor = color
    End Sub

    ''' <summary>
    ''' With True, the grid shows a new-row placeholder that RowCount includes.
    ''' </summary>
    Public Sub SetAllowUserToAddRows(grid As DataGridView, allow As Boolean)
        grid.AllowUserToAddRows = allow
    End Sub

    Public Sub SetAllowUserToDeleteRows(grid As DataGridView, allow As Boolean)
        grid.AllowUserToDeleteRows = allow
    End Sub

    Public Sub SetAllowUserToResizeRows(grid As DataGridView, allow As Boolean)
        grid.AllowUserToResizeRows = allow
    End Sub

    ''' <summary>
    ''' This style applies to the odd-indexed rows 1, 3, 5 and so on.
    ''' </summary>
    Public Sub SetAlternatingRowsStyle(grid As DataGridView, style As DataGridViewCellStyle)
        grid.AlternatingRowsDefaultCellStyle = style
    End Sub

    Public Sub SetColumnHeadersStyle(grid As DataGridView, style As DataGridViewCellStyle)
        grid.ColumnHeadersDefaultCellStyle = style
    End Sub

    Public Sub SetColumnHeadersHeightMode(grid As DataGridView, mode As DataGridViewColumnHeadersHeightSizeMode)
        grid.ColumnHeadersHeightSizeMode = mode
    End Sub

    Public Sub SetAutoSizeMode(grid As DataGridView, mode As DataGridViewAutoSizeColumnsMode)
        grid.AutoSizeColumnsMode = mode
    End Sub

    ''' <summary>
    ''' Clears first and then sets Enabled, so False leaves an empty, locked grid. Rows.Clear throws
    ''' InvalidOperationException when the grid is bound to a data source.
    ''' </summary>
    Public Sub ClearGridView(grid As DataGridView, enabled As Boolean)
        grid.Rows.Clear()
        grid.Enabled = enabled
    End Sub

#End Region

#Region "Grid views, lookups, tabs and printing links of the editor library (reached late-bound)"

    ''' <summary>
    ''' Reached late-bound on the editor library's grid view. rowHandle is that view's handle,
    ''' passed through unchanged. Any other object throws MissingMemberException. The get helpers
    ''' down to GetCellValue make this same call.
    ''' </summary>
    Public Function GetRowCellValue(view As Object, rowHandle As Integer, fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    Public Function GetRowCellValueAt(view As Object, rowHandle As Integer, fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    Public Function GetRowCellValue3(view As Object, rowHandle As Integer, fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    Public Function GetRowCellValue4(view As Object, rowHandle As Integer, fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    Public Function GetRowCellValue7(view As Object, rowHandle As Integer, fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    ''' <summary>
    ''' Writes fieldName of that row through the view, late-bound; SetRowCellValue3 makes this same
    ''' call.
    ''' </summary>
    Public Sub SetRowCellValue2(view As Object, rowHandle As Integer, fieldName As String, value As Object)
        view.SetRowCellValue(rowHandle, fieldName, value)
    End Sub

    Public Sub SetRowCellValue3(view As Object, rowHandle As Integer, fieldName As String, value As Object)
        view.SetRowCellValue(rowHandle, fieldName, value)
    End Sub

    Public Function GetCellValue(view As Object, rowHandle As Integer, fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    ''' <summary>
    ''' The value in the view's focused row. The two helpers after it make this same call.
    ''' </summary>
    Public Function GetFocusedRowCellValue(view As Object, fieldName As String) As Object
        Return view.GetFocusedRowCellValue(fieldName)
    End Function

    Public Function GetFocusedRowCellValue2(view As Object, fieldName As String) As Object
        Return view.GetFocusedRowCellValue(fieldName)
    End Function

    Public Function GetFocusedValue(view As Object, fieldName As String) As Object
        Return view.GetFocusedRowCellValue(fieldName)
    End Function

    ''' <summary>
    ''' The late-bound result is converted to DataRow on return; a result of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function GetViewDataRow(view As Object, rowHandle As Integer) As DataRow
        Return view.GetDataRow(rowHandle)
    End Function

    Public Sub DeleteViewRow(view As Object, rowHandle As Integer)
        view.DeleteRow(rowHandle)
    End Sub

    ''' <summary>
    ''' Moves the view's focus to the row with that handle.
    ''' </summary>
    Public Sub SetFocusedRowHandle(view As Object, rowHandle As Integer)
        view.FocusedRowHandle = rowHandle
    End Sub

    Public Function GetSelectedRowCount(view As Object) As Integer
        Return view.SelectedRowsCount
    End Function

    ' A grid view's selected row handles, or a DataGridView's selected rows.
    Public Function GetSelectedRows(view As Object) As Object
        ' A DataGridView gives its typed SelectedRows; any other view is asked for GetSelectedRows
        ' late-bound. Callers therefore get either rows or handles, according to the grid they
        ' pass.
        If TypeOf view Is DataGridView Then Return DirectCast(view, DataGridView).SelectedRows
        Return view.GetSelectedRows()
    End Function

    ''' <summary>
    ''' Has no DataGridView branch, and the result must convert to Integer(). A DataGridView here
    ''' throws MissingMemberException.
    ''' </summary>
    Public Function GetSelectedRowIndexes(view As Object) As Integer()
        Return view.GetSelectedRows()
    End Function

    ''' <summary>
    ''' FitColumns makes this same late-bound call.
    ''' </summary>
    Public Sub BestFitColumns(view As Object)
        view.BestFitColumns()
    End Sub

    Public Sub FitColumns(view As Object)
        view.BestFitColumns()
    End Sub

    Public Sub PopulateColumns(view As Object)
        view.PopulateColumns()
    End Sub

    Public Sub RefreshGridView(view As Object)
        view.RefreshData()
    End Sub

    Public Sub FocusView(view As Object)
        view.Focus()
    End Sub

    ''' <summary>
    ''' DataSource is returned as it is, whatever its type.
    ''' </summary>
    Public Function GetViewDataSource(view As Object) As Object
        Return view.DataSource
    End Function

    ''' <summary>
    ''' GetViewItems returns the same Columns.
    ''' </summary>
    Public Function GetViewColumns(view As Object) As Object
        Return view.Columns
    End Function

    Public Function GetViewItems(view As Object) As Object
        Return view.Columns
    End Function

    Public Function GetGridViewOptions(view As Object) As Object
        Return view.OptionsView
    End Function

    Public Sub SetColumnAutoWidthOption(options As Object, autoWidth As Boolean)
        options.ColumnAutoWidth = autoWidth
    End Sub

    ''' <summary>
    ''' Assigned late-bound, so grid may be a DataGridView or the editor library's grid control.
    ''' </summary>
    Public Sub BindGrid(grid As Object, source As Object)
        grid.DataSource = source
    End Sub

    Public Function GetOptionsColumn(column As Object) As Object
        Return column.OptionsColumn
    End Function

    Public Sub SetAllowEdit(options As Object, allow As Boolean)
        options.AllowEdit = allow
    End Sub

    Public Sub SetAllowFocus(options As Object, allow As Boolean)
        options.AllowFocus = allow
    End Sub

    Public Sub SetColumnAllowFocus(options As Object, allow As Boolean)
        options.AllowFocus = allow
    End Sub

    ''' <summary>
    ''' Set late-bound on any object that has ReadOnly, such as a text box or a grid column.
    ''' </summary>
    Public Sub SetReadOnly(target As Object, value As Boolean)
        target.ReadOnly = value
    End Sub

    ''' <summary>
    ''' Reads Visible late-bound, whatever the name says.
    ''' </summary>
    Public Function GetColumnState(column As Object) As Boolean
        Return column.Visible
    End Function

    Public Function GetFieldName(column As Object) As String
        Return column.FieldName
    End Function

    Public Function GetColumnCaption(column As Object) As String
        Return column.Caption
    End Function

    Public Function GetDisplayFormat(column As Object) As Object
        Return column.DisplayFormat
    End Function

    ''' <summary>
    ''' formatType is taken as Object, so the caller's enumeration value reaches the property as it
    ''' is.
    ''' </summary>
    Public Sub SetFormatType(format As Object, formatType As Object)
        format.FormatType = formatType
    End Sub

    Public Sub SetFormatString(format As Object, formatString As String)
        format.FormatString = formatString
    End Sub

    Public Sub SetHorzAlignment(options As Object, alignment As Object)
        options.HAlignment = alignment
    End Sub

    Public Function GetColumnSummaries(column As Object) As Object
        Return column.Summary
    End Function

    ''' <summary>
    ''' Which Add overload runs is chosen at run time from the types of the three arguments.
    ''' </summary>
    Public Sub AddColumnSummary(summaries As Object, summaryType As Object, fieldName As String, displayFormat As String)
        summaries.Add(summaryType, fieldName, displayFormat)
    End Sub

    Public Function GetSummaryItem(column As Object) As Object
        Return column.SummaryItem
    End Function

    Public Sub SetSummaryFormat(item As Object, displayFormat As String)
        item.DisplayFormat = displayFormat
    End Sub

    Public Sub SetDisplayFormat(item As Object, displayFormat As String)
        item.DisplayFormat = displayFormat
    End Sub

    ''' <summary>
    ''' Reads one field of the lookup's current row, late-bound.
    ''' </summary>
    Public Function GetColumnValueOf(lookUp As Object, fieldName As String) As Object
        Return lookUp.GetColumnValue(fieldName)
    End Function

    Public Function GetLookUpEditProperties(lookUp As Object) As Object
        Return lookUp.Properties
    End Function

    Public Sub ShowPopup(editor As Object)
        editor.ShowPopup()
    End Sub

    Public Sub ClosePopup(editor As Object)
        editor.ClosePopup()
    End Sub

    Public Sub SetItemIndex(lookUp As Object, index As Integer)
        lookUp.ItemIndex = index
    End Sub

    ''' <summary>
    ''' Button is read late-bound from whatever event arguments are passed.
    ''' </summary>
    Public Function GetButtonPressed(e As Object) As Object
        Return e.Button
    End Function

    Public Sub SelectTabPage(tabs As Object, page As Object)
        tabs.SelectedTabPage = page
    End Sub

    ''' <summary>
    ''' Same assignment as SelectTabPage.
    ''' </summary>
    Public Sub setActivetab(tabs As Object, page As Object)
        tabs.SelectedTabPage = page
    End Sub

    ''' <summary>
    ''' Visibility and enabled state are separate properties, set by this helper and SetPageEnabled.
    ''' </summary>
    Public Sub SetTabPageVisible(page As Object, visible As Boolean)
        page.PageVisible = visible
    End Sub

    Public Sub SetPageEnabled(page As Object, enabled As Boolean)
        page.PageEnabled = enabled
    End Sub

    Public Sub SetLinkComponent(link As Object, component As Object)
        link.Component = component
    End Sub

    Public Sub SetLinkPrintingSystem(link As Object, printingSystem As Object)
        link.PrintingSystem = printingSystem
    End Sub

    Public Sub CreateLinkDocument(link As Object)
        link.CreateDocument()
    End Sub

    Public Sub CreatePagesForLinks(link As Object)
        link.CreatePageForEachLink()
    End Sub

    Public Sub SetXlsxMode(options As Object, mode As Object)
        options.ExportMode = mode
    End Sub

    ''' <summary>
    ''' Calls Refresh on report, late-bound.
    ''' </summary>
    Public Sub PrepareLocalReport(report As Object)
        report.Refresh()
    End Sub

#End Region

#Region "Reports (reached late-bound)"

    ''' <summary>
    ''' The collection read here is the one that ApplyCurrentValues writes back onto a field.
    ''' </summary>
    Public Function GetCurrentValues(field As Object) As Object
        Return field.CurrentValues
    End Function

    Public Sub ApplyCurrentValues(field As Object, values As Object)
        field.ApplyCurrentValues(values)
    End Sub

    Public Sub ClearParameterValues(values As Object)
        values.Clear()
    End Sub

    Public Sub SetReportSource(viewer As Object, source As Object)
        viewer.ReportSource = source
    End Sub

    Public Sub LoadReportFile(report As Object, path As String)
        report.Load(path)
    End Sub

    Public Sub CompileReport(report As Object)
        report.Compile()
    End Sub

    Public Sub PrepareReport(report As Object)
        report.Prepare()
    End Sub

    ''' <summary>
    ''' Assigns the indexed Item property late-bound, so name must be a key that the report's Item
    ''' accepts. AddReportVariable makes this same assignment.
    ''' </summary>
    Public Sub SetReportVariable(report As Object, name As String, value As Object)
        report.Item(name) = value
    End Sub

    Public Sub AddReportVariable(report As Object, name As String, value As Object)
        report.Item(name) = value
    End Sub

    Public Function GetStiDictionary(report As Object) As Object
        Return report.Dictionary
    End Function

    Public Function GetDictionary(report As Object) As Object
        Return report.Dictionary
    End Function

    ''' <summary>
    ''' Reads Databases late-bound; GetDatabases makes this same call.
    ''' </summary>
    Public Function GetStiDatabases(dictionary As Object) As Object
        Return dictionary.Databases
    End Function

    Public Function GetDatabases(dictionary As Object) As Object
        Return dictionary.Databases
    End Function

    ''' <summary>
    ''' Returns its argument unchanged.
    ''' </summary>
    Public Function GetDatabaseList(databases As Object) As Object
        Return databases
    End Function

    ''' <summary>
    ''' Sets ConnectionString late-bound on one database entry.
    ''' </summary>
    Public Sub ApplyConnection(database As Object, connectionString As String)
        database.ConnectionString = connectionString
    End Sub

    ''' <summary>
    ''' Current has meaning only after a MoveNext returned True, and it stays the same until the
    ''' next MoveNext. GetCurrent makes this same call.
    ''' </summary>
    Public Function GetCurrentItem(items As IEnumerator) As Object
        Return items.Current
    End Function

    Public Function GetCurrent(items As IEnumerator) As Object
        Return items.Current
    End Function

    ''' <summary>
    ''' False past the last item, which ends a loop. MoveNextItem makes this same call.
    ''' </summary>
    Public Function MoveNext(items As IEnumerator) As Boolean
        Return items.MoveNext()
    End Function

    Public Function MoveNextItem(items As IEnumerator) As Boolean
        Return items.MoveNext()
    End Function

    Public Function GetLocalReport(viewer As Object) As Object
        Return viewer.LocalReport
    End Function

    Public Function GetDataSources(report As Object) As Object
        Return report.DataSources
    End Function

    Public Sub SetReportPath(report As Object, path As String)
        report.ReportPath = path
    End Sub

    Public Sub SetReportParameters(report As Object, parameters As Object)
        report.SetParameters(parameters)
    End Sub

    Public Sub SetProcessingMode(viewer As Object, mode As Object)
        viewer.ProcessingMode = mode
    End Sub

    ''' <summary>
    ''' Typed to DataGridView, unlike BindGrid. Once a DataSource is set, row adds through
    ''' AddGridRow throw.
    ''' </summary>
    Public Sub SetDataSource(grid As DataGridView, source As Object)
        grid.DataSource = source
    End Sub

    Public Sub SetDataSourceName(source As Object, name As String)
        source.Name = name
    End Sub

    Public Sub SetDataSourceValue(source As Object, value As Object)
        source.Value = value
    End Sub

    Public Sub RefreshViewer(viewer As Object)
        viewer.RefreshReport()
    End Sub

#End Region

#Region "Controls, forms and dialogs"

    ''' <summary>
    ''' Text is read late-bound and converted to String, so this works for any control or editor
    ''' with a Text property. A DateTimePicker gives its formatted text, not its Value. The helpers
    ''' down to GetPickerText make this same call.
    ''' </summary>
    Public Function GetText(control As Object) As String
        Return control.Text
    End Function

    Public Function ControlText(control As Object) As String
        Return control.Text
    End Function

    Public Function TextOf(control As Object) As String
        Return control.Text
    End Function

    Public Function LabelText(control As Object) As String
        Return control.Text
    End Function

    Public Function GetPickerText(control As Object) As String
        Return control.Text
    End Function

    ''' <summary>
    ''' Assigned late-bound; SetLabelText makes this same assignment.
    ''' </summary>
    Public Sub SetText(control As Object, text As String)
        control.Text = text
    End Sub

    Public Sub SetLabelText(control As Object, text As String)
        control.Text = text
    End Sub

    ''' <summary>
    ''' ClearControl makes this same assignment.
    ''' </summary>
    Public Sub ClearText(control As Object)
        control.Text = ""
    End Sub

    Public Sub ClearControl(control As Object)
        control.Text = ""
    End Sub

    ''' <summary>
    ''' The helpers down to SetTabEnabled set Enabled late-bound. Disabling a container also makes
    ''' its child controls unusable.
    ''' </summary>
    Public Sub SetEnabled(control As Object, enabled As Boolean)
        control.Enabled = enabled
    End Sub

    Public Sub EnabledControl(control As Object, enabled As Boolean)
        control.Enabled = enabled
    End Sub

    Public Sub SetControlState(control As Object, enabled As Boolean)
        control.Enabled = enabled
    End Sub

    Public Sub SetTabPageEnabled(control As Object, enabled As Boolean)
        control.Enabled = enabled
    End Sub

    Public Sub SetTabEnabled(control As Object, enabled As Boolean)
        control.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Only disables; SetEnabled with True restores it.
    ''' </summary>
    Public Sub LockControl(control As Object)
        control.Enabled = False
    End Sub

    Public Sub SetVisible(control As Object, visible As Boolean)
        control.Visible = visible
    End Sub

    Public Sub SetTabStop(control As Object, tabStop As Boolean)
        control.TabStop = tabStop
    End Sub

    Public Sub SetTabStopControl(control As Object, tabStop As Boolean)
        control.TabStop = tabStop
    End Sub

    Public Sub SetTextBoxReadOnly(control As Object, value As Boolean)
        control.ReadOnly = value
    End Sub

    ''' <summary>
    ''' A CheckBox argument typed as such binds to the typed IsChecked overload instead; any other
    ''' static type binds here, late-bound.
    ''' </summary>
    Public Function IsChecked(control As Object) As Boolean
        Return control.Checked
    End Function

    Public Sub SetCheckedState(control As Object, value As Boolean)
        control.Checked = value
    End Sub

    ''' <summary>
    ''' Focus gives False when the control cannot take focus, as when hidden or disabled; that
    ''' result is dropped here.
    ''' </summary>
    Public Sub setFocus(control As Object)
        control.Focus()
    End Sub

    Public Function GetControlBackColor(control As Object) As Color
        Return control.BackColor
    End Function

    Public Sub SetControlBackColor(control As Object, color As Color)
        control.BackColor = color
    End Sub

    ''' <summary>
    ''' BeginInvoke queues method on the control's UI thread and returns at once. The control's
    ''' handle must already exist. The delegate is called with no arguments.
    ''' </summary>
    Public Sub BeginInvokeControl(control As Control, method As [Delegate])
        control.BeginInvoke(method)
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected.
    ''' </summary>
    Public Function GetIndex(combo As Object) As Integer
        Return combo.SelectedIndex
    End Function

    ''' <summary>
    ''' -1 clears the selection. An index outside -1 to Items.Count - 1 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub SetValueComboBox(combo As Object, index As Integer)
        combo.SelectedIndex = index
    End Sub

    Public Sub SetSelectedValue(combo As Object, value As Object)
        combo.SelectedValue = value
    End Sub

    ''' <summary>
    ''' DataSource replaces the items with those of the source.
    ''' </summary>
    Public Sub SetComboSource(combo As ListControl, source As Object)
        combo.DataSource = source
    End Sub

    ''' <summary>
    ''' DisplayMember names the field shown in the list; SetComboValue's ValueMember names the one
    ''' SelectedValue returns.
    ''' </summary>
    Public Sub SetComboDisplay(combo As ListControl, member As String)
        combo.DisplayMember = member
    End Sub

    Public Sub SetComboValue(combo As ListControl, member As String)
        combo.ValueMember = member
    End Sub

    Public Sub SetComboDroppedDown(combo As ComboBox, droppedDown As Boolean)
        combo.DroppedDown = droppedDown
    End Sub

    Public Function GetItems(combo As ComboBox) As ComboBox.ObjectCollection
        Return combo.Items
    End Function

    ''' <summary>
    ''' Adds late-bound and returns the new item's index.
    ''' </summary>
    Public Function AddItem(items As Object, item As Object) As Integer
        Return items.Add(item)
    End Function

    Public Sub SetSelectedTab(tabs As TabControl, page As TabPage)
        tabs.SelectedTab = page
    End Sub

    ''' <summary>
    ''' Value is converted to Date on return. The three helpers down to GetDateValue make this same
    ''' call.
    ''' </summary>
    Public Function GetPickerValue(picker As Object) As Date
        Return picker.Value
    End Function

    Public Function PickerValue(picker As Object) As Date
        Return picker.Value
    End Function

    Public Function GetDateValue(picker As Object) As Date
        Return picker.Value
    End Function

    ''' <summary>
    ''' A value outside MinDate to MaxDate throws ArgumentOutOfRangeException. The helpers down to
    ''' Block_Day make this same assignment.
    ''' </summary>
    Public Sub SetPickerValue(picker As Object, value As Date)
        picker.Value = value
    End Sub

    Public Sub SetValue(picker As Object, value As Date)
        picker.Value = value
    End Sub

    Public Sub SetDateValue(picker As Object, value As Date)
        picker.Value = value
    End Sub

    Public Sub Block_Day(picker As Object, value As Date)
        picker.Value = value
    End Sub

    ''' <summary>
    ''' A MinDate above the current MaxDate throws ArgumentOutOfRangeException, and a Value below
    ''' the new MinDate is raised to it. SetPickerStart makes this same assignment.
    ''' </summary>
    Public Sub SetMinDate(picker As DateTimePicker, value As Date)
        picker.MinDate = value
    End Sub

    Public Sub SetPickerStart(picker As DateTimePicker, value As Date)
        picker.MinDate = value
    End Sub

    Public Sub SetMaxDate(picker As DateTimePicker, value As Date)
        picker.MaxDate = value
    End Sub

    Public Sub SetPickerEnd(picker As DateTimePicker, value As Date)
        picker.MaxDate = value
    End Sub

    ''' <summary>
    ''' Checked has meaning only when the picker shows its check box.
    ''' </summary>
    Public Function GetPickerChecked(picker As DateTimePicker) As Boolean
        Return picker.Checked
    End Function

    Public Sub SetDatePickerChecked(picker As DateTimePicker, value As Boolean)
        picker.Checked = value
    End Sub

    Public Function CreateDatePicker() As DateTimePicker
        Return New DateTimePicker()
    End Function

    Public Function GetProgressValue(bar As ProgressBar) As Integer
        Return bar.Value
    End Function

    ''' <summary>
    ''' A value outside Minimum to Maximum throws ArgumentException, so SetProgressMaximum has to
    ''' come first when the range grows.
    ''' </summary>
    Public Sub SetProgressValue(bar As ProgressBar, value As Integer)
        bar.Value = value
    End Sub

    Public Sub SetProgressMaximum(bar As ProgressBar, value As Integer)
        bar.Maximum = value
    End Sub

    Public Function GetKeyChar(e As KeyPressEventArgs) As Char
        Return e.KeyChar
    End Function

    ''' <summary>
    ''' In a KeyPress handler, a new KeyChar changes the character the control receives.
    ''' </summary>
    Public Sub SetKeyChar(e As KeyPressEventArgs, value As Char)
        e.KeyChar = value
    End Sub

    Public Function CreateSaveDialog() As SaveFileDialog
        Return New SaveFileDialog()
    End Function

    Public Sub SetDialogFileName(dialog As FileDialog, fileName As String)
        dialog.FileName = fileName
    End Sub

    Public Sub SetFileName(dialog As FileDialog, fileName As String)
        dialog.FileName = fileName
    End Sub

    Public Function GetDialogFileName(dialog As FileDialog) As String
        Return dialog.FileName
    End Function

    ''' <summary>
    ''' The filter is description and pattern pairs split by |, as in Text|*.txt; an odd number of
    ''' parts throws ArgumentException.
    ''' </summary>
    Public Sub SetDialogFilter(dialog As FileDialog, filter As String)
        dialog.Filter = filter
    End Sub

    ''' <summary>
    ''' Blocks until the dialog closes and gives the button that closed it.
    ''' </summary>
    Public Function ShowDialogResult(dialog As CommonDialog) As DialogResult
        Return dialog.ShowDialog()
    End Function

    ''' <summary>
    ''' Show returns at once, leaving the form open beside its caller. ShowForm makes this same
    ''' call.
    ''' </summary>
    Public Sub OpenForm(form As Form)
        form.Show()
    End Sub

    Public Sub ShowForm(form As Form)
        form.Show()
    End Sub

    Public Sub DisplayControl(control As Control)
        control.Show()
    End Sub

    ''' <summary>
    ''' Blocks until the form closes. A form shown this way is hidden rather than disposed on
    ''' closing.
    ''' </summary>
    Public Sub ShowDialogForm(form As Form)
        form.ShowDialog()
    End Sub

    ''' <summary>
    ''' parent must have IsMdiContainer True, or ArgumentException is thrown. AttachForm makes this
    ''' same assignment.
    ''' </summary>
    Public Sub SetOwnerForm(form As Form, parent As Form)
        form.MdiParent = parent
    End Sub

    Public Sub AttachForm(form As Form, parent As Form)
        form.MdiParent = parent
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, whose handlers can cancel it. The two helpers after it make this
    ''' same call.
    ''' </summary>
    Public Sub CloseParentForm(form As Form)
        form.Close()
    End Sub

    Public Sub CloseWindow(form As Form)
        form.Close()
    End Sub

    Public Sub HoanThanh(form As Form)
        form.Close()
    End Sub

    ''' <summary>
    ''' Location is in screen coordinates, or in the parent's client area for an MDI child.
    ''' </summary>
    Public Function GetFormPoint(form As Form) As Point
        Return form.Location
    End Function

    ''' <summary>
    ''' The handler runs when the form first loads, so it has to be attached before Show; attaching
    ''' it twice runs it twice.
    ''' </summary>
    Public Sub AttachLoadHandler(form As Form, handler As EventHandler)
        AddHandler form.Load, handler
    End Sub

    Public Sub AddFormLoadHandler(form As Form, handler As EventHandler)
        AddHandler form.Load, handler
    End Sub

    ''' <summary>
    ''' Disposes every component the container holds. DisposeResource makes this same call.
    ''' </summary>
    Public Sub DisposeItem(container As ComponentModel.IContainer)
        container.Dispose()
    End Sub

    Public Sub DisposeResource(container As ComponentModel.IContainer)
        container.Dispose()
    End Sub

#End Region

#Region "Modes"

    ' The screens GridForm2 serves, by AppSettings.currentMode: the conveyance request, the facilitator,
    ' the team leader and the monitoring screen.
    Public Const WRDkonv As String = "konv", WRDfasilitator As String = "fasilitator", WRDtl As String = "tl", WRDMonitoring As String = "Monitoring"

#End Region

#Region "Row, cell and control wrappers"

    ' MainForm (SharedHelpers.vb) holds typed forms of GetRowAt, GetRowValue and SetColumnVisible;
    ' these take any argument late-bound.

    Public Function GetRowAt(rows As Object, index As Integer) As Object
        ' The indexer is chosen at run time, as in GetDataRow, so rows may be any indexed list.
        Return rows(index)
    End Function

    ''' <summary>
    ''' A String argument binds here; an Integer binds to the positional overload at the end of the
    ''' module.
    ''' </summary>
    Public Function GetRowValue(row As Object, columnName As String) As Object
        Return row(columnName)
    End Function

    Public Sub SetColumnVisible(column As Object, visible As Boolean)
        column.Visible = visible
    End Sub

    ''' <summary>
    ''' A DataGridViewCell argument typed as such binds to the typed SetCellValue instead.
    ''' </summary>
    Public Sub SetCellValue(cell As Object, value As Object)
        cell.Value = value
    End Sub

    ''' <summary>
    ''' The early-bound overload, chosen when the argument's static type is CheckBox.
    ''' </summary>
    Public Function IsChecked(box As CheckBox) As Boolean
        Return box.Checked
    End Function

    ''' <summary>
    ''' Early-bound on the typed lookup editor; ShowPopup takes any editor late-bound.
    ''' </summary>
    Public Sub OpenLookup(edit As DevExpress.XtraEditors.LookUpEdit)
        edit.ShowPopup()
    End Sub

#End Region

    ' A row added from its values, a row's value by column index, and a report parameter's values
    ' emptied (RecordEntryForm4.PaymentPosting copies its data sets into the report's tables so).
    Public Sub AddDataRow(rows As DataRowCollection, values As Object())
        ' Same Add as AddTableRow, with the same column-order rules.
        rows.Add(values)
    End Sub

    ''' <summary>
    ''' The position counts from zero.
    ''' </summary>
    Public Function GetRowValue(row As Object, index As Integer) As Object
        Return row(index)
    End Function

    ''' <summary>
    ''' Empties the list in place, so every holder of the same list sees it emptied.
    ''' </summary>
    Public Sub ClearArrayList(list As CrystalDecisions.Shared.ParameterValues)
        list.Clear()
    End Sub

End Module
