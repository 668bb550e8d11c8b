' Stand-in for the Transform COM component, which cannot be had here: the members of its Geograh
' object that the demo calls. Angles are in radians; the projection is handed on to ProjNET.
Public Enum p_Geograh
	e_ConicProj
End Enum

Public Class Geograh
	Private m_dblA As Double = 6378137 'WGS-84 椭球
	Private m_dblInvF As Double = 298.257223563
	Private m_objProj As MathTransform

	Public Function DMS(ByVal Degree As Double, Optional ByVal Minute As Double = 0, Optional ByVal Second As Double = 0) As Double
		DMS = (Degree + Minute / 60 + Second / 3600) * Math.PI / 180
	End Function

	Public Sub SetEllipse(ByVal A As Double, ByVal InvF As Double)
		m_dblA = A
		m_dblInvF = InvF
	End Sub

	Private ReadOnly Property E2() As Double
		Get
			E2 = (2 - 1 / m_dblInvF) / m_dblInvF
		End Get
	End Property

	'子午线弧长 (Helmert 级数)
	Public Function LatToNorth(ByVal B As Double) As Double
		Dim n As Double = 1 / (2 * m_dblInvF - 1)
		LatToNorth = m_dblA / (1 + n) * ((1 + n ^ 2 / 4 + n ^ 4 / 64) * B - 1.5 * (n - n ^ 3 / 8) * Math.Sin(2 * B) _
			+ 15 / 16 * (n ^ 2 - n ^ 4 / 4) * Math.Sin(4 * B) - 35 / 48 * n ^ 3 * Math.Sin(6 * B) + 315 / 512 * n ^ 4 * Math.Sin(8 * B))
	End Function

	'平均曲率半径 Sqrt(M·N)
	Public Function RAvg(ByVal B As Double) As Double
		RAvg = m_dblA * Math.Sqrt(1 - E2) / (1 - E2 * Math.Sin(B) ^ 2)
	End Function

	Public Function Clone() As Geograh
		Clone = MemberwiseClone()
	End Function

	'Params: (2) 东偏移量, (3) 北偏移量, (5) 中央子午线经度, (6) 标准纬线, (7) 辅助纬线; 失败时返回 0
	Public Function SetProjParam(ByVal ProjType As p_Geograh, ByVal Params() As Double) As Integer
		Dim csf As New CoordinateSystemFactory
		Try
			Dim datum = csf.CreateHorizontalDatum("Datum", DatumType.HD_Geocentric, csf.CreateFlattenedSphere("Ellipse", m_dblA, m_dblInvF, LinearUnit.Metre), Nothing)
			Dim gcs = csf.CreateGeographicCoordinateSystem("BL", AngularUnit.Degrees, datum, PrimeMeridian.Greenwich, New AxisInfo("Lon", AxisOrientationEnum.East), New AxisInfo("Lat", AxisOrientationEnum.North))
			Dim proj = csf.CreateProjection("Conic", "lambert_conformal_conic_2sp", New List(Of ProjectionParameter) From {
				New ProjectionParameter("latitude_of_origin", 0), New ProjectionParameter("central_meridian", Params(5) * 180 / Math.PI),
				New ProjectionParameter("standard_parallel_1", Params(6) * 180 / Math.PI), New ProjectionParameter("standard_parallel_2", Params(7) * 180 / Math.PI),
				New ProjectionParameter("false_easting", Params(2)), New ProjectionParameter("false_northing", Params(3))})
			Dim pcs = csf.CreateProjectedCoordinateSystem("NE", gcs, proj, LinearUnit.Metre, New AxisInfo("E", AxisOrientationEnum.East), New AxisInfo("N", AxisOrientationEnum.North))
			m_objProj = New CoordinateTransformationFactory().CreateFromCoordinateSystems(gcs, pcs).MathTransform
			SetProjParam = 1
		Catch
			SetProjParam = 0
		End Try
	End Function

	Public Sub BLtoNE(ByVal B As Double, ByVal L As Double, ByRef N As Double, ByRef E As Double)
		Dim p() As Double = m_objProj.Transform(New Double() {L * 180 / Math.PI, B * 180 / Math.PI})
		E = p(0)
		N = p(1)
	End Sub
End Class
