Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Structure is a value type, so assigning an instance copies its fields. The group array is
    ''' a reference, though, so both copies share and change the same Boolean array unless a new one
    ''' is allocated.
    ''' </summary>
    Public Structure IButton_str
        Public code As String
        ''' <summary>
        ''' Declared without a size, so it is Nothing in a new instance and must be assigned before
        ''' any element is read or written.
        ''' </summary>
        Public group As Boolean()
        Public name As String
        Public out As Integer
        Public multimode As Boolean
    End Structure

    ''' <summary>
    ''' Takes a byte array plus a separate length, so a handler is told how many bytes to use
    ''' instead of relying on the array's size.
    ''' </summary>
    Delegate Sub ReadDataCallback(ByVal RXBuffer As Byte(), ByVal len As Integer)

    Public Structure adc_str
        Public group As Boolean()
        Public out As Integer
        ''' <summary>
        ''' The voltage bounds are strings, not numbers, so any arithmetic or comparison needs an
        ''' explicit conversion first.
        ''' </summary>
        Public Vmin As String
        Public Vmax As String
        Public filtr As Integer
    End Structure

    ''' <summary>
    ''' Every field here is a plain value, so a copy of this structure is fully independent, unlike
    ''' the structures that hold arrays.
    ''' </summary>
    Public Structure expert_str
        Public code As Integer
        Public number As Integer
        Public mode As Integer
        Public pulse As Integer
        ''' <summary>
        ''' group is a single Integer here, while the other structures keep group as a Boolean
        ''' array.
        ''' </summary>
        Public group As Integer
        ''' <summary>
        ''' timetable is an Integer here and in vyxod_str, while timetable_str holds the bytes
        ''' themselves.
        ''' </summary>
        Public timetable As Integer
        Public sync As Boolean
    End Structure

    Public Structure mesage_properties_str
        Public message As String
        Public options As Integer
    End Structure

    ''' <summary>
    ''' phone, pin and name start as Nothing in a new instance, so code that reads them must allow
    ''' for that.
    ''' </summary>
    Public Structure owner_str
        Public phone As String
        Public group As Boolean()
        Public all_sms As Boolean
        Public ring As Boolean
        Public answer As Boolean
        Public output As Boolean
        Public do_nothing As Boolean
        Public timeout As Boolean
        Public sms_arm As Boolean
        Public sms_disarm As Boolean
        Public sms_denied As Boolean
        Public dtmf_denied As Boolean
        Public sms_jumming As Boolean
        Public sms_fraud As Boolean
        Public arm_callback As Boolean
        Public pin As String
        Public name As String
        Public sms_first As Boolean
    End Structure

    ''' <summary>
    ''' The four Boolean arrays are each Nothing until assigned, and copying an instance copies only
    ''' their references, so copies share them.
    ''' </summary>
    Public Structure radio_str
        Public code As String
        Public name As String
        Public group As Boolean()
        Public arm_group As Boolean()
        Public disarm_group As Boolean()
        Public home_group As Boolean()
        Public delay As Integer
        Public silent As Boolean
        Public _24h As Boolean
        Public Tmin As Integer
        Public Tmax As Integer
        Public Tn As Integer
        Public out As Integer
        Public timeout As Integer
        Public sms As Boolean
        Public ring As Boolean
        Public hyst As Integer
        Public proxodnoi As Boolean
        Public ohlazhdenie As Boolean
    End Structure

    Public Structure termo_str
        Public code As String
        Public name As String
        Public group As Boolean()
        Public silent As Boolean
        Public _24h As Boolean
        Public Tmin As Integer
        Public Tmax As Integer
        Public Tn As Integer
        Public out As Integer
        Public hyst As Integer
        Public ohlazhdenie As Boolean
    End Structure

    Public Structure timetable_str
        ''' <summary>
        ''' Nothing in a new instance; its length is fixed only when an array is assigned.
        ''' </summary>
        Public timetable As Byte()
    End Structure

    Public Structure vxod_str
        Public vxod_ok As String
        Public vxod_no As String
        Public vxod_low As String
        Public group As Boolean()
        Public delay As Integer
        Public silent As Boolean
        Public _24h As Boolean
        Public timeout As Integer
        Public filtr As Integer
        Public filtr_low As Integer
        Public norma_event As Boolean
        Public invert As Boolean
        Public sms As Boolean
        Public ring As Boolean
        Public kz As Boolean
        Public obriv As Boolean
        ''' <summary>
        ''' The brackets let the keyword Type be used as a field name.
        ''' </summary>
        Public [type] As Integer
        Public mode As Integer
        Public kz_obriv_24h As Boolean
        Public proxodnoi As Boolean
        Public activate As Boolean
    End Structure

    Public Structure vyxod_str
        Public func As Integer
        Public state As Boolean
        Public pulse_len As Integer
        Public group As Boolean()
        Public invert As Boolean
        Public timetable As Integer
        Public activate As Boolean
    End Structure
End Class
