' Stand-in for the GallaTor extensions library (not served by any registry here): string formatting and
' creating a type from a service provider.
Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace GallaTor.Extensions
    Public Module GallaTorExtensions
        <Extension>
        Public Function ToFormat(format As String, ParamArray args As Object()) As String
            Return String.Format(CultureInfo.CurrentCulture, format, args)
        End Function

        <Extension>
        Public Function ToFormatInvariant(format As String, ParamArray args As Object()) As String
            Return String.Format(CultureInfo.InvariantCulture, format, args)
        End Function

        ''' <summary>Creates the type by the public constructor with the most parameters that the provider can fill.</summary>
        <Extension>
        Public Function CreateInstance(type As Type, services As IServiceProvider) As Object
            For Each ctor In type.GetConstructors().OrderByDescending(Function(c) c.GetParameters().Length)
                Dim pars = ctor.GetParameters()
                Dim values(pars.Length - 1) As Object
                Dim ok = True
                For i = 0 To pars.Length - 1
                    Dim p = pars(i)
                    If p.ParameterType Is GetType(IServiceProvider) Then
                        values(i) = services
                    Else
                        values(i) = services?.GetService(p.ParameterType)
                    End If
                    If values(i) Is Nothing Then
                        If p.IsOptional Then
                            values(i) = p.DefaultValue
                        Else
                            ok = False
                            Exit For
                        End If
                    End If
                Next
                If ok Then Return ctor.Invoke(values)
            Next
            Throw New InvalidOperationException("No constructor of " & type.FullName & " can be filled from the services.")
        End Function
    End Module
End Namespace
