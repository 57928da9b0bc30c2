Imports System
Imports System.IO
Imports System.IO.Ports

''' <summary>
''' Implementation of SerialPort used in the communication with the device. Note that we do nothing other
''' than override Open() and Dispose() so we have access to the SerialStream object before it is cleaned
''' up by the garbage collector as well as to re-register the stream object for finalization ourselves
''' when the user calls dispose explicitly.
''' </summary>
''' <remarks></remarks>

#Region " CLASS ClassSerialPort----------------------------------------------------"
'------------------------------------------------------------------------------
' CLASS ClassSerialPort
'------------------------------------------------------------------------------
Public Class ClassSerialPort
    Inherits System.IO.Ports.SerialPort

    ''' <summary>
    ''' Holds the BaseStream from the last successful Open. Close does not clear it.
    ''' </summary>
    Private m_SerialStream As Stream
    Private disposedValue As Boolean

    Public Shared Shadows Function GetPortNames() As String()
        Return System.IO.Ports.SerialPort.GetPortNames()
    End Function

    ''' <summary>
    ''' Overload constructor.  Just get base stuff done.
    ''' </summary>
    ''' <param name="name"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal name As String)
        MyBase.New(name)
        disposedValue = False
    End Sub

    ''' <summary>
    ''' Shadows, not Overrides: this runs only when called through a ClassSerialPort variable.
    ''' Through a SerialPort variable the base Open runs, and the stream is neither captured nor
    ''' kept from finalization.
    ''' </summary>
    Public Shadows Sub Open()

        '-- Call base open.
        MyBase.Open()

        '-- Get reference to the underlying stream of the SerialPort
        '   object so we can re-register it for finalization.
        m_SerialStream = MyBase.BaseStream

        '-- Don't finalize the underlying stream as we will do that ourselves
        '   below by calling its close and dispose methods, breaking the dependency
        '   on the frequency with which the garbage collector runs.
        GC.SuppressFinalize(m_SerialStream)

    End Sub

    ''' <summary>
    ''' Also Shadows, so a Using block or a call through SerialPort or IDisposable runs the base
    ''' Dispose and skips the stream cleanup below.
    ''' </summary>
    Public Shadows Sub Dispose()

        If Not Me.disposedValue Then

            Console.WriteLine("Disposing connection to " & MyBase.PortName)

            '-- First step is to try closing the port if it is open.  Just eats the
            '   exception if it doesn't work.
            Try
                '-- This seems to be the only way to close the underlying stream after we 
                ' finished doing asynchoronous communications with our CAN devices.  Calling
                ' Dispose more later seems to be unable
                ' to fully close out the port.  (Note Dispose(True) doesn't do it)
                Me.Close()
            Catch ex As Exception
            End Try
            '-- Now that all possible comm thread activity is shut down, we can finally 
            '   try disposing of this instance and its underlying stream.  However, will
            '   note that our Close() call above still does not fully release the port,
            '   even with this statement.
            Try
                MyBase.Dispose()
            Catch ex As Exception
            End Try

            '-- Close the underlying stream.  An annoyance of the SerialPort class.
            Try
                ' Nothing when Open was never called or the base Open threw. Then every stream
                ' step is skipped.
                If (m_SerialStream IsNot Nothing) Then
                    m_SerialStream.Close()
                End If
            Catch ex As Exception
            End Try

            '-- Dispose the underlying stream.  Another annoyance.
            Try
                If (m_SerialStream IsNot Nothing) Then
                    m_SerialStream.Dispose()
                End If
            Catch ex As Exception
            End Try

            '-- Re-register the underlying stream for finalization since we suppressed 
            '   its finalization.
            Try
                If (m_SerialStream IsNot Nothing) Then
                    ' Undoes the GC.SuppressFinalize from Open, so the stream can be finalized
                    ' once the GC collects it.
                    GC.ReRegisterForFinalize(m_SerialStream)
                End If
            Catch ex As Exception
            End Try

            ' Set even if any step above threw, since each exception is swallowed. A second
            ' call does nothing.
            Me.disposedValue = True

        End If


    End Sub
End Class
#End Region
