' Stands in for ADODB.Field: Value, Name, Type and Attributes of one column of a Recordset's
' current row. Like the COM field read through its default value, it converts to its value and
' takes part in the operators the program applies to rs!x.

Namespace ADODB
    Public Class Field
        Implements IConvertible, IFormattable
        Private ReadOnly Rs As Recordset, Index As Integer

        Friend Sub New(rs As Recordset, index As Integer)
            Me.Rs = rs
            Me.Index = index
        End Sub

        Public Property Value As Object
            Get
                Return Rs.Current()(Index)
            End Get
            Set(v As Object)
                Rs.SetValue(Index, v)
            End Set
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Rs.Cols(Index).Name
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Return Rs.Cols(Index).Type
            End Get
        End Property

        ' 16 (adFldFixed alone) marks the autonumber, as the program tests.
        Public ReadOnly Property Attributes As Integer
            Get
                Return Rs.Cols(Index).Attributes
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(TypeOf Value Is DBNull, "", CStr(Value))
        End Function

        ' Format(rs!x, "d") formats the value.
        Public Overloads Function ToString(format As String, p As IFormatProvider) As String Implements IFormattable.ToString
            Return If(TypeOf Value Is IFormattable, DirectCast(Value, IFormattable).ToString(format, p), ToString())
        End Function

        Private Shared Function V(o As Object) As Object
            Return If(TypeOf o Is Field, DirectCast(o, Field).Value, o)
        End Function

        Public Shared Operator +(a As Field, b As Object) As Object
            Return a.Value + V(b)
        End Operator
        Public Shared Operator +(a As Object, b As Field) As Object
            Return V(a) + b.Value
        End Operator
        ''' <summary>
        ''' Only +, = and &lt;&gt; also accept the field on the right. For -, *, /, &lt;, &gt;,
        ''' &lt;= and &gt;= it must stand on the left, while the COM field's default value works on
        ''' either side.
        ''' </summary>
        Public Shared Operator -(a As Field, b As Object) As Object
            Return a.Value - V(b)
        End Operator
        Public Shared Operator *(a As Field, b As Object) As Object
            Return a.Value * V(b)
        End Operator
        Public Shared Operator /(a As Field, b As Object) As Object
            Return a.Value / V(b)
        End Operator
        Public Shared Operator =(a As Field, b As Object) As Object
            Return a.Value = V(b)
        End Operator
        Public Shared Operator <>(a As Field, b As Object) As Object
            Return a.Value <> V(b)
        End Operator
        Public Shared Operator =(a As Object, b As Field) As Object
            Return V(a) = b.Value
        End Operator
        Public Shared Operator <>(a As Object, b As Field) As Object
            Return V(a) <> b.Value
        End Operator
        Public Shared Operator <(a As Field, b As Object) As Object
            Return a.Value < V(b)
        End Operator
        Public Shared Operator >(a As Field, b As Object) As Object
            Return a.Value > V(b)
        End Operator
        Public Shared Operator <=(a As Field, b As Object) As Object
            Return a.Value <= V(b)
        End Operator
        Public Shared Operator >=(a As Field, b As Object) As Object
            Return a.Value >= V(b)
        End Operator
        Public Shared Operator Not(a As Field) As Object
            Return Not a.Value
        End Operator

        ' Null reads as "" when the program turns the field into text.
        Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return If(TypeOf Value Is DBNull, TypeCode.String, Convert.GetTypeCode(Value))
        End Function

        Private Function ToString1(p As IFormatProvider) As String Implements IConvertible.ToString
            Return ToString()
        End Function

        Private Function ToType(t As System.Type, p As IFormatProvider) As Object Implements IConvertible.ToType
            Return Convert.ChangeType(Value, t, p)
        End Function

        Private Function ToBoolean(p As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Convert.ToBoolean(Value, p)
        End Function

        Private Function ToChar(p As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Convert.ToChar(Value, p)
        End Function

        Private Function ToSByte(p As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Convert.ToSByte(Value, p)
        End Function

        Private Function ToByte(p As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Convert.ToByte(Value, p)
        End Function

        Private Function ToInt16(p As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Convert.ToInt16(Value, p)
        End Function

        Private Function ToUInt16(p As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Convert.ToUInt16(Value, p)
        End Function

        Private Function ToInt32(p As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Convert.ToInt32(Value, p)
        End Function

        Private Function ToUInt32(p As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Convert.ToUInt32(Value, p)
        End Function

        Private Function ToInt64(p As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Convert.ToInt64(Value, p)
        End Function

        Private Function ToUInt64(p As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Convert.ToUInt64(Value, p)
        End Function

        Private Function ToSingle(p As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Convert.ToSingle(Value, p)
        End Function

        Private Function ToDouble(p As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Convert.ToDouble(Value, p)
        End Function

        Private Function ToDecimal(p As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Convert.ToDecimal(Value, p)
        End Function

        Private Function ToDateTime(p As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Convert.ToDateTime(Value, p)
        End Function
    End Class
End Namespace
