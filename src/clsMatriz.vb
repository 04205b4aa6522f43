Imports System.Numerics

''' <summary>
''' 2x2 complex transfer matrix (ISO 13786). A new matrix is the identity.
''' </summary>
Public Class clsMatriz

    Public Z11 As Complex = Complex.One
    Public Z12 As Complex = Complex.Zero
    Public Z21 As Complex = Complex.Zero
    Public Z22 As Complex = Complex.One

    Public Sub New()
    End Sub

    Public Sub New(ByVal z11 As Complex, ByVal z12 As Complex, ByVal z21 As Complex, ByVal z22 As Complex)
        Me.Z11 = z11
        Me.Z12 = z12
        Me.Z21 = z21
        Me.Z22 = z22
    End Sub

    ''' <summary>
    ''' Multiplies row by column, so a * b is not b * a and a chain of layer matrices must follow
    ''' the wall's layer order; multiplying by a new clsMatriz gives back entries equal to the other
    ''' factor.
    ''' </summary>
    Public Shared Operator *(ByVal a As clsMatriz, ByVal b As clsMatriz) As clsMatriz
        Return New clsMatriz(a.Z11 * b.Z11 + a.Z12 * b.Z21, a.Z11 * b.Z12 + a.Z12 * b.Z22, _
                             a.Z21 * b.Z11 + a.Z22 * b.Z21, a.Z21 * b.Z12 + a.Z22 * b.Z22)
    End Operator

End Class
