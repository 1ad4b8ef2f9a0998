' Stand-in for the design-time state (OcxState) of the ActiveX controls the forms host. The COM
' controls kept their settings in a binary property bag that only the controls themselves could
' read; Mono's AxHost.State keeps nothing at all. This state is a short text of settings,
' "Name=Value;Name=Value", that the stand-in controls read when the designer sets OcxState:
'   AxListView    Columns=Header,width,align|Header,width,align|...  (width in pixels, align L/R/C;
'                 both may be left out, e.g. "Columns=Room No,60|Type|Amount,80,R")
'   AxMSFlexGrid  Rows=2;Cols=2
' A form's .resx holds it as a typed string:
'   <data name="lv.OcxState" type="ActiveX.OcxState, ActiveX">
'     <value>Columns=Room No,60|Type,100|Status,80</value>
'   </data>
' (the program's project then needs GenerateResourceUsePreserializedResources and the package
' System.Resources.Extensions, whose reader makes the state through OcxStateConverter).
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO

Namespace Global.ActiveX

    <TypeConverter(GetType(OcxStateConverter))>
    Public Class OcxState
        Inherits System.Windows.Forms.AxHost.State

        Private ReadOnly mText As String

        Public Sub New(ByVal Text As String)
            MyBase.New(New MemoryStream(), 1, False, Nothing)
            mText = Text
        End Sub

        ''' <summary>
        ''' The value of one named setting, or "" when the state does not name it.
        ''' </summary>
        Public Function Setting(ByVal Name As String) As String
            Dim part As String
            For Each part In Split(mText & "", ";")
                If InStr(part, "=") > 0 AndAlso String.Compare(Trim(Left(part, InStr(part, "=") - 1)), Name, True) = 0 Then
                    Return Mid(part, InStr(part, "=") + 1)
                End If
            Next
            Return ""
        End Function

    End Class

    ''' <summary>
    ''' Turns the text a .resx holds for an OcxState entry into the state.
    ''' </summary>
    Public Class OcxStateConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is String Then Return New OcxState(CStr(value))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function

    End Class

End Namespace
