' Declares AutoCAD's native acedInvoke and acedPutSym exports for the EditaMaterial form, so its
' code can call AutoLISP functions and set AutoLISP symbols.
Imports System.Math
Imports System.Runtime.InteropServices
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.ApplicationServices

Partial Public Class EditaMaterial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' args and result are pointers to native result-buffer chains, not managed objects; the
    ''' Integer is AutoCAD's status code.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="acedInvoke", CallingConvention:=CallingConvention.Cdecl)> _
    Private Shared Function acedInvoke(ByVal args As IntPtr, ByRef result As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' CharSet.Unicode passes the symbol name as a wide string; result points to the result buffer
    ''' holding the value.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="acedPutSym", CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.Cdecl)> _
    Private Shared Function acedPutSym(ByVal args As String, ByVal result As IntPtr) As Integer
    End Function

End Class
