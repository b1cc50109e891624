' Helpers route registry access, value conversion and form disposal through Object-typed
' parameters, casting to the concrete type inside each call. SaveOutputPageNo writes
' AppGlobals.OutputPageNo as a string under the settings key in the current user's registry, and
' LoadOutputPageNo reads it back, falling back to "1". Both open the key with CreateSubKey, which
' creates it when absent, and then close it. DisposeForm disposes the form's component container
' only when disposing is true, and then always runs the form's base dispose.
Partial Public Class frmその他_洪水吐計算
    Inherits System.Windows.Forms.Form

    Partial Friend Class Helpers
        Friend Shared Function IsChecked(ByVal a As System.Object) As Boolean
            ' The cast throws InvalidCastException when the argument is not a CheckBox.
            Return CType(a, CheckBox).Checked
        End Function
        Friend Shared Function GetCurrentUserKey() As System.Object
            Return Microsoft.Win32.Registry.CurrentUser
        End Function
        Friend Shared Function CreateRegistrySubKey(ByVal a As System.Object, ByVal b As String) As System.Object
            Return CType(a, Microsoft.Win32.RegistryKey).CreateSubKey(b)
        End Function
        Friend Shared Function GetRegistryValue(ByVal a As System.Object, ByVal b As String, ByVal c As System.Object) As System.Object
            Return CType(a, Microsoft.Win32.RegistryKey).GetValue(b, c)
        End Function
        Friend Shared Function ToObjectValue(ByVal a As System.Object) As System.Object
            Return a
        End Function
        Friend Shared Function ToNumber(ByVal a As System.Object) As Double
            ' Val reads only leading numeric text, so "3abc" gives 3 and non-numeric text gives 0.
            Return Val(a)
        End Function
        Friend Shared Function RoundValue(ByVal a As Double) As Double
            ' Math.Round defaults to banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
            Return System.Math.Round(a)
        End Function
        Friend Shared Sub CloseRegistryKey(ByVal a As System.Object)
            CType(a, Microsoft.Win32.RegistryKey).Close()
        End Sub
        Friend Shared Function GetCurrentUserRootKey() As System.Object
            Return Microsoft.Win32.Registry.CurrentUser
        End Function
        Friend Shared Function CreateKeyPath(ByVal a As System.Object, ByVal b As String) As System.Object
            Return CType(a, Microsoft.Win32.RegistryKey).CreateSubKey(b)
        End Function
        Friend Shared Sub SetRegistryValue(ByVal a As System.Object, ByVal b As String, ByVal c As System.Object)
            CType(a, Microsoft.Win32.RegistryKey).SetValue(b, c)
        End Sub
        Friend Shared Sub DisposeRegistryKey(ByVal a As System.Object)
            CType(a, Microsoft.Win32.RegistryKey).Close()
        End Sub
        Friend Shared Sub DisposeForm(ByVal a As System.Object, ByVal b As Boolean)
            Try
                ' Managed components are released only on an explicit dispose (b True), and a
                ' Nothing container is skipped.
                If b Then If CType(a, frmその他_洪水吐計算)._components IsNot Nothing Then Call DisposeContainer(CType(a, frmその他_洪水吐計算)._components)
            Finally
                ' This sits in Finally so the base dispose still runs if disposing the container
                ' throws.
                BaseDispose(a, b)
            End Try
        End Sub
        Friend Shared Sub DisposeContainer(ByVal a As System.Object)
            CType(a, System.ComponentModel.IContainer).Dispose()
        End Sub
        Friend Shared Sub BaseDispose(ByVal a As System.Object, ByVal b As Boolean)
            CType(a, frmその他_洪水吐計算).BaseDispose(b)
        End Sub
        '改ページ処理の設定（AppGlobals.OutputPageNo）を初期設定のキーへ書く。ClsIniSettei と同じく文字列で
        Friend Shared Sub SaveOutputPageNo()
            Dim hk As System.Object = CreateKeyPath(GetCurrentUserRootKey(), ClassBO2Data.ClsIniSettei.IniSetteiKey)
            Try
                ' CStr turns 3 into "3", which the load path parses back with Val.
                SetRegistryValue(hk, "OutputPageNo", CStr(BochoApp.AppGlobals.OutputPageNo))
            Finally
                ' The key is closed even when SetValue throws.
                DisposeRegistryKey(hk)
            End Try
        End Sub

        Friend Shared Sub LoadOutputPageNo(ByVal a As System.Object)
            Dim hk As System.Object
            ' CreateSubKey guarantees a key exists, so the read below does not act on Nothing.
            hk = CreateRegistrySubKey(GetCurrentUserKey(), ClassBO2Data.ClsIniSettei.IniSetteiKey)
            ' A stored "2" becomes Val 2.0, then Round 2, then CInt 2; a missing value yields the
            ' default "1", so the result is 1.
            BochoApp.AppGlobals.OutputPageNo = CInt(RoundValue(ToNumber(ToObjectValue(GetRegistryValue(hk, "OutputPageNo", "1")))))
            CloseRegistryKey(hk)
        End Sub
    End Class
End Class
