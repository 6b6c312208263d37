' Appends one comma-separated line to a log file on a network share, recording the computer name,
' application version and current time, and does nothing when that folder cannot be found.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic


Module z_access_data


    Sub access_data_write()

  If Directory.Exists("\\fileserver.example\Exact\sp_tool_open\sp_tool_data\") Then

            Try

                ' Append mode (True) keeps earlier entries and creates the file if it is absent.
                Dim writer_access_data As New StreamWriter("\\fileserver.example\Exact\sp_tool_open\sp_tool_data\Exact_access.txt", True, Encoding.Default)
                writer_access_data.WriteLine(Environ("ComputerName") & ",Exact, Ver. " & My.Application.Info.Version.ToString & "," & Now)
                writer_access_data.Flush()
                writer_access_data.Close()

            Catch ex As Exception
                ' Errors are written only to the console, so callers never receive an exception.
                Console.WriteLine("access_data_write　err!")
                Console.WriteLine(ex.Message)
            End Try


        End If

    End Sub




End Module
