' Holds a flat record of values, each stored as a String, with no logic beyond one property;
' callers read and write the public fields directly. The one exception is the switch-point value,
' which sits in a private field and is reached only through the SwitchPt property. That property
' accepts any Object and converts it to a String when it is assigned.
Imports System.Data.OleDb
Imports System.Data.DataSet
Imports System
Imports System.Drawing.Printing


Namespace FS10PCInterface
Public Class FS10
    ''' <summary>
    ''' None of these fields has an initializer, so each is Nothing until some caller assigns it.
    ''' </summary>
    Public Customer As String
    Public CustUnits As String
    Public CustMinFlow As String
    Public CustMaxFlow As String
    Public CustSwitchPt As String
    Public Keyfield As String
    Public SerialNum As String
    Public SOnum As String
    Public Bank As String
    Public TAG As String
    Public myDate As String
    Public EpromVer As String
    Public OutputMode As String
    Public FreqMaxOut As String
    Public RTDType As String
    Public FlowFactor As String
    Public UnitCustUnits As String
    Public UnitCustMinFlow As String
    Public UnitCustMaxFlow As String
    Public LineSize As String
    Public CustMinTemp As String
    Public CustMaxTemp As String
    Public CustTempUnits As String
    Public CalMinFlow As String
    Public CalMaxFlow As String
    Public C1_1 As String
    Public C2_1 As String
    Public C3_1 As String
    Public C4_1 As String
    Public C5_1 As String
    Public BreakPt As String
    Public C1_2 As String
    Public C2_2 As String
    Public C3_2 As String
    Public C4_2 As String
    Public C5_2 As String
    Public drMin As String
    Public drMax As String
    Public CalRef As String
    Public Tcslp As String
    Public Tcslp0 As String
    Public drSlope8 As String
    Public drOffset8 As String
    Public RefSlope8 As String
    Public RefOffset8 As String
    Public drSlope10 As String
    Public drOffset10 As String
    Public RefSlope10 As String
    Public RefOffset10 As String
    Public drSlope15 As String
    Public drOffset15 As String
    Public RefSlope15 As String
    Public RefOffset15 As String
    Public K1 As String
    Public K2 As String
    Public K3 As String
    Public K4 As String
    Public Filter As String
    Public MinDAC As String
    Public MaxDac As String
    Public BankID As String
    Public IREF As String
    Public IACT As String
    Public HDAC8 As String
    Public HDAC10 As String
    Public HDAC15 As String
    ''' <summary>
    ''' Backing store for SwitchPt; unlike its neighbours it is private, so outside code always goes
    ''' through the property's conversion.
    ''' </summary>
    Private _SwitchPt As String
    Public FailSafe As String
    Public Hysteresis As String
    Public HysterEffect As String
    Public MaxHysteresis As String
    Public DelayOn As String
    Public DelayOff As String
    Public MaxDelay As String
    Public NamurEnable As String
    Public NamurLow As String
    Public NamurHigh As String

    Public Property SwitchPt() As Object
        Get
            ' The stored String comes back typed as Object, so callers that need text must convert
            ' or cast it again.
            Return _SwitchPt
        End Get
        Set(ByVal value As Object)
            ' CStr formats numbers with the current culture, so assigning 2.5 stores "2.5" or
            ' "2,5" depending on locale; a value CStr cannot convert raises InvalidCastException.
            _SwitchPt = CStr(value)
        End Set
    End Property

End Class

End Namespace
