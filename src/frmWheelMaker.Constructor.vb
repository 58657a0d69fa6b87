' Constructs the form, storing it in m_vb6FormDefInstance when that is still empty and the form is
' either being initialized as the default or declares the entry point, then builds its controls.
Option Strict Off
Option Explicit On 
Partial Friend Class frmWheelMaker
	Inherits System.Windows.Forms.Form
	
	Private _em As New EditMenu
	Private _wm As New Calculations
	Private _mru As New MostRecentlyUsed
	Private _lngChecksum As Long = 0
    Private _intDecimals As Integer = 2
	Private _blnAllowCalcs As Boolean = False

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' An exception while checking the entry point is swallowed, leaving
					' m_vb6FormDefInstance unset.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
End Class
