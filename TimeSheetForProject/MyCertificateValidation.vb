Imports System.Net
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Accepts the Project Server's certificate, so a server with its own certificate can be reached
''' over https. While DefaultValidate is True only a certificate without problems is accepted.
''' </summary>
Public Class MyCertificateValidation
    Implements ICertificatePolicy

    Public Shared DefaultValidate As Boolean = False

    Public Function CheckValidationResult(ByVal srvPoint As ServicePoint, ByVal certificate As X509Certificate, ByVal request As WebRequest, ByVal certificateProblem As Integer) As Boolean Implements ICertificatePolicy.CheckValidationResult
        If DefaultValidate Then Return certificateProblem = 0
        Return True
    End Function
End Class
