' A demonstration form for the Transform.Geograh component: it creates one shared instance
' early-bound, computes the equator-to-pole distance on three ellipsoids, clones the instance to
' compare mean radius of curvature, and runs a conic projection of one point. cmdCreate instead
' builds a short-lived late-bound object through CreateObject. EnableControls keeps the buttons in
' step with whether m_objGeograh exists, so Use, Clone, Proj and Delete are clickable only after
' New has succeeded. DefInstance and the constructor together keep a VB6-style default form
' instance.
Option Strict Off
Option Explicit On
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' The first instance becomes the default one, either when it is built through DefInstance
		' or when this form is the entry point's declaring type. Any exception from the reflection
		' check, such as having no entry point, is swallowed.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region 
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmMain
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form lazily when none exists or the old one is disposed. The flag is set
	''' around New so the constructor stores itself as the default.
	''' </summary>
	Public Shared Property DefInstance() As frmMain
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMain
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMain)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	''' <summary>
	''' Nothing means no object exists. EnableControls reads this field to decide which buttons are
	''' enabled.
	''' </summary>
	Private m_objGeograh As Transform.Geograh '如果你的程序用到多个对象,将使用数组或集合

	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		'创建一个新的作用范围为模块级的对象
		On Error GoTo NewError
		m_objGeograh = New Transform.Geograh
		EnableControls() '使用对象时相关命令有效
		Exit Sub
NewError: '创建失败时的统一处理
		' Reset so that EnableControls enables only New again after a failed creation.
		m_objGeograh = Nothing
		EnableControls()
		' Error 429 is the VB error raised when an ActiveX component cannot create the object.
		If Err.Number = 429 Then
			MsgBox("请注册 Transform 组件!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
		Else
			MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
		End If
	End Sub

	''' <summary>
	''' SetEllipse takes the semi-major axis in metres and the inverse flattening. Each call changes
	''' the shared object, so the IAG-75 values stay set after this handler ends.
	''' </summary>
	Private Sub cmdUse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUse.Click
		'对象使用演示，计算赤道到北极的距离
		Dim dblResult As Double, dblLat As Double, strResult As String
		strResult = "赤道到北极的距离:" & vbCrLf
		'得到北纬90度的大地纬度
		dblLat = m_objGeograh.DMS(90)
		'使用 WGS-84 椭球
		m_objGeograh.SetEllipse(6378137, 298.257223563)
		dblResult = m_objGeograh.LatToNorth(dblLat)
		strResult = strResult & vbCrLf & FormatNumber(dblResult, 3) & "(WGS-84)"
		'使用 克氏椭球
		m_objGeograh.SetEllipse(6378245, 298.3)
		dblResult = m_objGeograh.LatToNorth(dblLat)
		strResult = strResult & vbCrLf & FormatNumber(dblResult, 3) & "(克氏椭球)"
		'使用 IAG-75 椭球
		m_objGeograh.SetEllipse(6378140, 298.257)
		dblResult = m_objGeograh.LatToNorth(dblLat)
		strResult = strResult & vbCrLf & FormatNumber(dblResult, 3) & "(IAG-75)"
		MsgBox(strResult)
	End Sub

	Private Sub cmdClone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClone.Click

		'复制对象演示
		Dim R1 As Double
		Dim i As Short
		Dim obj1, obj2 As Transform.Geograh
		' The clones get their own ellipses, so m_objGeograh itself is not changed here.
		obj1 = m_objGeograh.Clone() '复制两个Geograh 对象
		obj2 = m_objGeograh.Clone()
		'由于复制是复制整个对象的属性，所以obj1和obj2是相同的，
		'运行过程中现在又可以设置它们是不同的
		obj1.SetEllipse(6378137, 298.257223563)
		obj2.SetEllipse(6378140, 298.257)
		Dim strResult As String
		strResult = "          计算平均曲率半径" & vbCrLf & vbCrLf & "纬度" & vbTab & "WGS-84" & vbTab & vbTab & "IAG-75" '保存运算结果的变量
		' i runs from 0 to 9, giving latitudes 0, 10, … 90 degrees.
		For i = 0 To 9
			strResult = strResult & vbCrLf & CStr(10 * i)
			' Only the angle conversion uses the master object; the radius comes from each clone's
			' ellipse.
			R1 = m_objGeograh.DMS(10 * i) '将单位为角度的纬度作为参数进行函数调用,返回值保存在R1中
			strResult = strResult & vbTab & FormatNumber(obj1.RAvg(R1), 3)
			strResult = strResult & vbTab & FormatNumber(obj2.RAvg(R1), 3)
		Next 
		MsgBox(strResult)
	End Sub

	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		m_objGeograh = Nothing
		EnableControls() '禁止使用对象的命令
	End Sub

	Private Sub EnableControls()
		'命令的使能状态
		'当对象不存在时，只有创建命令是可用的
		Dim fNew As Boolean
		fNew = (m_objGeograh Is Nothing)
		cmdNew.Enabled = fNew
		cmdUse.Enabled = Not fNew
		cmdClone.Enabled = Not fNew
		cmdProj.Enabled = Not fNew
		cmdDelete.Enabled = Not fNew
	End Sub

	Private Sub cmdCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreate.Click
		'后期绑定，局部声明。将在过程结束时自动释放对象
		'只能访问IDispatch接口的方法和属性
		'效率低
		Dim obj As Object
		On Error GoTo CreateError
		' Late binding by ProgID. A failure jumps to CreateError.
		obj = CreateObject("Transform.Geograh")
		Dim dblResult As Double
		' DMS is called here with degrees, minutes and seconds. No SetEllipse is called, so the
		' result uses whatever ellipse the new object starts with.
		dblResult = obj.LatToNorth(obj.DMS(90, 0, 0)) ' 90度的大地纬度到北极的距离
		obj = Nothing
		MsgBox("赤道到北极的距离(WGS 84 椭球)=" & FormatNumber(dblResult, 3))
		Exit Sub
CreateError:
		If Err.Number = 429 Then
			MsgBox("请注册 Transform 组件!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
		Else
			MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
		End If
	End Sub

	Private Sub cmdProj_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProj.Click
		'投影计算演示
		m_objGeograh.SetEllipse(6378137, 298.257223563)
		' Params(7) declares eight elements, indices 0 to 7.
		Dim Params(7) As Double
		'设置中央子午线经度120度
		Params(0) = 0                   '设置0度带
		Params(1) = m_objGeograh.DMS(120) '中央子午线经度
		Params(2) = 0                   '东偏移量
		Params(3) = 0                   '北偏移量
		Params(4) = 1                   '比例系数
		Params(5) = m_objGeograh.DMS(120) '中央子午线经度
		Params(6) = m_objGeograh.DMS(30) '标准纬线
		Params(7) = m_objGeograh.DMS(40) '辅助纬线
		' A return of 0 means the parameters were rejected, so the handler stops before BLtoNE.
		If m_objGeograh.SetProjParam(Transform.p_Geograh.e_ConicProj, Params) = 0 Then
			MsgBox("设置投影参数失败!")
			Exit Sub
		End If
		Dim dblLat As Double, dblLon As Double, N As Double, E As Double
		dblLat = m_objGeograh.DMS(45)
		dblLon = m_objGeograh.DMS(121)
		' N and E are read back after the call as the projected northing and easting.
		m_objGeograh.BLtoNE(dblLat, dblLon, N, E)
		MsgBox("N=" & FormatNumber(N, 3) & vbCrLf & "E=" & FormatNumber(E, 3))
	End Sub
End Class
