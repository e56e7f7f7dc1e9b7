' Holds only fixed settings, with no behaviour: a browser-style user-agent string, a chunk size of
' 2048 and UTF-8 as the default text encoding.
Imports System.Text
Imports System.IO.Compression
Imports System.Web

Public Class WebClientGzip

#Region " Private Properties "

    Const _strHttpUserAgent As String = "Mozilla/5.0 (Windows; U; Windows NT 5.1; en-US; rv:1.7) Gecko/20040815 Firefox/0.9.3"
    Const _intChunkSize As Integer = 2048
    Private _defaultTextEncoding As Encoding = Encoding.UTF8

#End Region


End Class
