' Holds one serial port configuration: baud rate, data bits, parity, stop bits, line type and flow
' control, each stored as an enum code. The constructor sets the defaults, and every setter stores
' a value only within its enum's declared range, otherwise showing a message box captioned by
' strErrTitle and keeping the old value.
Option Strict On
Option Explicit On
Option Compare Binary

Public Class clsPortCfg

#Region "Private variables"
    ''' <summary>
    ''' Caption for this class's message boxes, built in the constructor.
    ''' </summary>
    Private strErrTitle As String

    ''' <summary>
    ''' Values are ordered codes from 0, not the rates themselves; _115200 is code 5.
    ''' </summary>
    Public Enum enmBaudRate As Byte
        _4800 = 0
        _9600 = 1
        _19200 = 2
        _38400 = 3
        _57600 = 4
        _115200 = 5
    End Enum

    Public Enum enmDataBit As Byte
        _7_Bits = 0
        _8_Bits = 1
    End Enum

    Public Enum enmParity As Byte
        None = 0
        Odd = 1
        Even = 2
    End Enum

    Public Enum enmStopBit As Byte
        _1_Bits = 0
        _2_Bits = 1
    End Enum

    ''' <summary>
    ''' UInt16-based codes; the Flow setter accepts 0 to 2.
    ''' </summary>
    Public Enum enmFlow As UInt16
        None = 0
        XonXoff = 1
        Hardware = 2
    End Enum


    Private m_BaudRate As enmBaudRate
    Private m_DataBit As enmDataBit
    Private m_Parity As enmParity
    Private m_StopBit As enmStopBit
    Private m_TypCon As enmTypCon

    ''' <summary>
    ''' Codes 0 and 1; the constructor selects RS_485.
    ''' </summary>
    Public Enum enmTypCon As UInt16
        RS_422 = 0
        RS_485 = 1
    End Enum
    Private m_Flow As enmFlow
#End Region

#Region "Constructor"
    Public Sub New()
        ' Defaults: RS-485, 115200 baud, 8 data bits, no parity, 1 stop bit, no flow control.
        strErrTitle = "Error!  Obj " & Me.ToString & " - " & frmMain.ProgramName

        m_Flow = enmFlow.None
        m_TypCon = enmTypCon.RS_485
        m_BaudRate = enmBaudRate._115200
        m_DataBit = enmDataBit._8_Bits
        m_Parity = enmParity.None
        m_StopBit = enmStopBit._1_Bits
    End Sub
#End Region

#Region "Propreties"
    Public Property BaudRate() As enmBaudRate
        Get
            Return m_BaudRate
        End Get
        Set(ByVal Value As enmBaudRate)
            Select Case Value
                ' Members are contiguous, so this range check accepts exactly the declared codes 0
                ' to 5; a cast value such as 6 is rejected.
                Case enmBaudRate._4800 To enmBaudRate._115200
                    m_BaudRate = Value
                Case Else
                    MessageBox.Show("Error! Property BaudRate : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
    End Property

    Public Property DataBit() As enmDataBit
        Get
            Return m_DataBit
        End Get
        Set(ByVal Value As enmDataBit)
            Select Case Value
                ' Accepts codes 0 and 1 only.
                Case enmDataBit._7_Bits To enmDataBit._8_Bits
                    m_DataBit = Value
                Case Else
                    MessageBox.Show("Error! Property DataBit : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
    End Property

    Public Property Parity() As enmParity
        Get
            Return m_Parity
        End Get
        Set(ByVal Value As enmParity)
            Select Case Value
                ' Accepts codes 0 to 2 only.
                Case enmParity.None To enmParity.Even
                    m_Parity = Value
                Case Else
                    MessageBox.Show("Error! Property Parity : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
    End Property

    Public Property StopBit() As enmStopBit
        Get
            Return m_StopBit
        End Get
        Set(ByVal Value As enmStopBit)
            Select Case Value
                ' Accepts codes 0 and 1 only.
                Case enmStopBit._1_Bits To enmStopBit._2_Bits
                    m_StopBit = Value
                Case Else
                    MessageBox.Show("Error! Property StopBit : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
    End Property

    Public Property TypCon() As enmTypCon
        Get
            Return m_TypCon
        End Get
        Set(ByVal Value As enmTypCon)
            Select Case Value
                ' Accepts codes 0 and 1 only.
                Case enmTypCon.RS_422 To enmTypCon.RS_485
                    m_TypCon = Value
                Case Else
                    MessageBox.Show("Error! Property TypCon : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
    End Property

    Public Property Flow() As enmFlow
        Get
            Return m_Flow
        End Get
        Set(ByVal Value As enmFlow)
            Select Case Value
                ' Accepts codes 0 to 2 only.
                Case enmFlow.None To enmFlow.Hardware
                    m_Flow = Value
                Case Else
                    MessageBox.Show("Error! Property Flow : Value Out Of Range", strErrTitle, MessageBoxButtons.OK)
            End Select
        End Set
    End Property

#End Region

End Class
