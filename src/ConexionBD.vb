Imports System.Data.OleDb

Namespace ConexionBD
    ''' <summary>
    ''' Runs queries and writes on the connection it was given.
    ''' </summary>
    Public Class ConexionBD
        Private ReadOnly conexion As OleDbConnection

        Public Sub New(conexion As OleDbConnection, tipo As Integer, abierta As Boolean)
            Me.conexion = conexion
        End Sub

        Public Function ConsultaBD(consulta As String) As OleDbDataReader
            Return New OleDbCommand(consulta, conexion).ExecuteReader()
        End Function

        ''' <summary>Runs a write and returns the rows it wrote.</summary>
        Public Function GrabacionBD(consulta As String) As Integer
            Return New OleDbCommand(consulta, conexion).ExecuteNonQuery()
        End Function
    End Class
End Namespace
