Imports NordeLio
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Net
Imports QRCoder
Imports System.Net.Http


Namespace Global.공용
Module 공용모듈

    Public NotInheritable Class 암호화도구
        Private 공급자 As New TripleDESCryptoServiceProvider
        Private Function 키바이트(ByVal 키 As String, ByVal 길이 As Integer) As Byte()
            Dim 해시 As New SHA1CryptoServiceProvider
            '키 문자열을 SHA-1 해시코드로 변환하고 TripleDES 키 크기에 맞추어 리턴

            Dim 원본() As Byte = System.Text.Encoding.Unicode.GetBytes(키)
            Dim 해시값() As Byte = 해시.ComputeHash(원본)

            ReDim Preserve 해시값(길이 - 1)
            Return 해시값
        End Function
        Public Sub New(ByVal 키 As String)
            공급자.Key = 키바이트(키, 공급자.KeySize \ 8)
            공급자.IV = 키바이트(a.p.켢(), 공급자.BlockSize \ 8)
        End Sub
        Public Function 암호화(ByVal 평문 As String) As String
            Dim 원본() As Byte = System.Text.Encoding.Unicode.GetBytes(평문)
            Dim 메모리 As New MemoryStream
            Dim 암호스트림 As New CryptoStream(메모리, 공급자.CreateEncryptor, CryptoStreamMode.Write)

            암호스트림.Write(원본, 0, 원본.Length)
            암호스트림.FlushFinalBlock()
            Return Convert.ToBase64String(메모리.ToArray)
        End Function

        Public Function 복호화(ByVal 암호문 As String) As String
            Dim 원본() As Byte = Convert.FromBase64String(암호문)
            Dim 메모리 As New MemoryStream
            Dim 암호스트림 As New CryptoStream(메모리, 공급자.CreateDecryptor, CryptoStreamMode.Write)

            암호스트림.Write(원본, 0, 원본.Length)
            암호스트림.FlushFinalBlock()

            Return System.Text.Encoding.Unicode.GetString(메모리.ToArray)
        End Function

    End Class

    Public 문자열1 As String
    Public 문자열2 As String
    Public id_carpetas As Integer
    Public ID_USUARIO As String
    Public Cuenta_PlayListTotal As Integer
    Public Cliente_Visualizado_id As Integer
    Public DirPath As String
    Public 전송중 As Boolean
    Public PlayList_Layout As Integer
    Public 문자열3 As String
    Public 문자열4 As String
    Public 문자열5 As String
    Public Tabla_paneles_guardieros_num As Integer
    Public 정수4 As Integer
    Public 정수5 As Integer
    Public 문자열6 As String
    Public 정수6 As Integer
    Public 정수7 As Integer
    Public 문자열7 As String = a.p.켢()
    Public Carpetas(999) As 공용모듈.서버정보
    Public 값객체 As Object = 0
    Public Tabla_paneles_guardieros(999) As 공용모듈.항목정보
    Public 폴더목록(999) As 공용모듈.폴더정보
    Public PlayList_Ficha(999) As 공용모듈.자료정보
    Public 페이지목록(999) As 공용모듈.페이지설정
    Public 파일목록(9999) As 공용모듈.파일정보
    Public Clave_QueryString As String = a.p.켌켾()
    ' This machine's id, the 20 digits Inicio builds from the disk serial, and its dashed form.
    Public ID_Licencia As String
    Public Serial As String

    Public Structure 서버정보
        Public Carpeta_ID As Integer
        Public Carpeta_Nombre As String
        Public 정수2 As Integer
        Public Carpeta_Localizador As String
        Public Carpeta_Modo As String
        Public Carpeta_ST As String
        Public Carpeta_Direccion1 As String
        Public Carpeta_Operacion As String
        Public Carpeta_Orientacion As String
        Public Carpeta_Direccion2 As String
        Public 정수3 As Integer
        Public 정수4 As Integer
        Public 정수5 As Integer
        Public 정수6 As Integer
    End Structure

    Public Structure 폴더정보
        Public 값1 As String
        Public 값2 As String
        Public 값3 As String
        Public 그림 As PictureBox
    End Structure

    Public Structure 자료정보
        Public Nombre_Fichero As String
        Public Predeterminada As String
        Public Tipo_Fichero As String
        Public Layout As String
        Public PictureBox As PictureBox
        Public Time As String
        Public FadeIn As String
        Public FadeOut As String
        Public VelFadeIn As String
        Public Vel_Fade_Out As String
        Public RollDown As String
        Public RollUp As String
        Public RollRight As String
        Public BoxRandon As String
        Public BoxRandonCuad_Siz As String
        Public TxtImg_Texto As String
        Public TxtImg_Time As String
        Public TxtImg_Color_Letra As String
        Public TxtImg_fuente_size As String
        Public TxtImg_nombre_fuente As String
        Public TxtImg_Color_Relleno As String
        Public TxtImg_Color_Ven_Derecha As String
        Public TxtImg_Color_Ven_Izda As String
        Public TxtImg_Color_Ven_Arriba As String
        Public TxtImg_Color_Ven_Abajo As String
        Public TxtImg_Velocidad As String
        Public TxtImg_Layout As String
        Public TxtImg_Extra1 As String
        Public TxtImg_Extra2 As String
        Public TxtImg_Extra3 As String
        Public Borrado As Boolean
        ' The slide's title box, which Editor_Foto edits (Principal.Lista_Taulells).
        Public Titulo_Borde_Color As String
        Public Titulo_Borde_Grosor As String
        Public Titulo_Cantillo_FontSize As String
        Public Descripcion_Cantillo_Color As String
        Public Descripcion_Cantillo_Font As String
        Public Descripcion_Cantillo_FontSize As String
        Public Mostrar_Titulo As String
        Public Carrusel_Tipo As String
    End Structure

    Public Structure 파일정보
        Public 키 As String
        Public 파싱키 As String
        Public 경로 As String
        Public 하위경로 As String
        Public 확장자 As String
        Public 보기 As String
    End Structure

    Public Structure 페이지설정
        Public 페이지문자 As String
        Public 페이지번호 As Integer
        Public 시리즈키 As String
        Public 페이지선택 As Boolean
    End Structure

    Public Structure 항목정보
        Public ID As String
        Public Nombre As String
        Public Zona As String
        Public Maps As String
        Public Direccion As String
        Public Poblacion As String
        Public Logo As String
    End Structure


    Public Sub 폴더생성(ByVal 경로 As String)
        Try
            MkDir(경로)
        Catch ex As Exception
        End Try
    End Sub

    Public Function 색상문자열(ByVal 색 As Color) As String
        Dim 결과 As String = a.p.켢()
        Try
            결과 = 색.R.ToString(a.p.켌컬()) & 색.G.ToString(a.p.켌컬()) & 색.B.ToString(a.p.켌컬())
        Catch ex As Exception
        End Try
        Return 결과
    End Function


    Public Function 문자열색상(ByVal 코드 As String) As Color
        If 코드 = Nothing Then 코드 = a.p.켢()

        문자열색상 = System.Drawing.Color.Empty
        Try
            코드 = 코드.Replace(a.p.켌콄(), a.p.켢())
            문자열색상 = System.Drawing.Color.FromArgb(255, CInt(Val(a.p.컞켪() & 코드.Substring(0, 2))), CInt(Val(a.p.컞켪() & 코드.Substring(2, 2))), CInt(Val(a.p.컞켪() & 코드.Substring(4, 2))))
        Catch ex As Exception
        End Try
    End Function

    Public Function 색상RGB문자열(ByVal 색 As Color) As String
        Return a.p.켌콆() & 색.R.ToString & a.p.켮() & 색.G.ToString & a.p.켮() & 색.B.ToString & a.p.켌켷()
    End Function

    Public Function 문자정규화(ByRef 문자열 As String) As String
        문자열 = 문자열.Replace(a.p.켌콀(), a.p.켌켟())
        문자열 = 문자열.Replace(a.p.켌켃(), a.p.켌켟())
        문자열 = 문자열.Replace(a.p.켌컎(), a.p.켌켟())
        문자열 = 문자열.Replace(a.p.켌컩(), a.p.켌컽())
        문자열 = 문자열.Replace(a.p.켌켪(), a.p.켌컽())
        문자열 = 문자열.Replace(a.p.켌컺(), a.p.켌컽())
        문자열 = 문자열.Replace(a.p.켌켡(), a.p.켌컑())
        문자열 = 문자열.Replace(a.p.켌켽(), a.p.켌컑())
        문자열 = 문자열.Replace(a.p.켌컱(), a.p.켌컑())
        문자열 = 문자열.Replace(a.p.켌켚(), a.p.켳컌())
        문자열 = 문자열.Replace(a.p.켳켺(), a.p.켳컌())
        문자열 = 문자열.Replace(a.p.켳컞(), a.p.켳컌())
        문자열 = 문자열.Replace(a.p.켳켌(), a.p.켳켳())
        문자열 = 문자열.Replace(a.p.켳켖(), a.p.켳켳())
        문자열 = 문자열.Replace(a.p.켳컚(), a.p.켳켳())
        문자열 = 문자열.Replace(a.p.켳컯(), a.p.켳켢())
        문자열 = 문자열.Replace(a.p.켳켣(), a.p.켳켢())
        문자열 = 문자열.Replace(a.p.켳켹(), a.p.켳켢())
        문자열 = 문자열.Replace(a.p.켳컻(), a.p.켳켔())
        문자열 = 문자열.Replace(a.p.켳켎(), a.p.켳켔())
        문자열 = 문자열.Replace(a.p.켳컥(), a.p.켳켔())
        문자열 = 문자열.Replace(a.p.켳컗(), a.p.켳켼())
        문자열 = 문자열.Replace(a.p.켳켂(), a.p.켳켼())
        문자열 = 문자열.Replace(a.p.켳콈(), a.p.켳켼())
        문자열 = 문자열.Replace(a.p.켳켥(), a.p.켳켩())
        문자열 = 문자열.Replace(a.p.켳컫(), a.p.켳켩())
        문자열 = 문자열.Replace(a.p.켳컨(), a.p.켳켩())
        문자열 = 문자열.Replace(a.p.켳컍(), a.p.켳콂())
        문자열 = 문자열.Replace(a.p.켳컏(), a.p.켳콂())
        문자열 = 문자열.Replace(a.p.켳켋(), a.p.켳콂())
        문자열 = 문자열.Replace(a.p.켳켗(), a.p.켳콉())
        문자열 = 문자열.Replace(a.p.켳컟(), a.p.켳컜())
        문자열 = 문자열.Replace(a.p.켳켠(), a.p.켳컲())
        Dim 결과 As String = a.p.켢()
        For 위치 As Integer = 1 To Len(문자열)
            Dim 글자 As String = Mid(문자열, 위치, 1)
            Select Case 글자
                Case a.p.켌켟() To a.p.켳컘(), a.p.켌컽() To a.p.켳컮(), a.p.켌켗() To a.p.켳켴(), a.p.켳컲()
                    결과 = 결과 & 글자
            End Select
        Next
        Return 결과
    End Function

    Public Sub 업로드대기(ByVal 번호 As Integer, ByVal 폴더 As String, ByVal 파일명 As String)
        전송중 = True
        업로드(번호, 폴더, 파일명)
        Do While 전송중
            Application.DoEvents()
        Loop
    End Sub

    Public Async Sub 업로드(ByVal 번호 As Integer, ByVal 폴더 As String, ByVal 파일명 As String)
        Try
            Dim 클라이언트 As New HttpClient
            Dim 내용 As New MultipartFormDataContent
            내용.Add(New StringContent(CStr(번호)), a.p.켒())
            내용.Add(New StringContent(폴더), a.p.켖켯())
            If 폴더 <> a.p.켢() Then
                폴더 &= a.p.컕()
            End If
            Dim 파일 As FileStream = File.OpenRead(DirPath & a.p.컕() & CStr(Cliente_Visualizado_id) & a.p.컕() & 폴더 & 파일명)
            내용.Add(New StreamContent(파일), 파일명, 파일명)
            Dim 주소 As String = a.p.켖컙()
            Dim 응답문자열 As String
            Dim 응답 As HttpResponseMessage = Await 클라이언트.PostAsync(주소, 내용)
            응답.EnsureSuccessStatusCode()
            클라이언트.Dispose()
            응답문자열 = 응답.Content.ReadAsStringAsync().Result
            If 응답문자열.StartsWith(a.p.컝()) Then
                MsgBox(응답문자열)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        전송중 = False
    End Sub

    Public Sub 파일전송대기(ByVal 구분 As String, ByVal 폴더 As String, ByVal 파일명 As String, ByVal 동기 As Boolean)
        전송중 = True
        파일전송(구분, 폴더, 파일명)
        Do While 전송중
            Application.DoEvents()
        Loop
    End Sub

    Public Async Sub 파일전송(ByVal 구분 As String, ByVal 폴더 As String, ByVal 파일명 As String)
        Try
            Dim 암호기 As New 공용모듈.암호화도구(Clave_QueryString)
            Dim 토큰 As String = WebUtility.UrlEncode(암호기.암호화(ID_USUARIO & a.p.컕() & 구분 & a.p.컕() & 폴더))
            Dim 클라이언트 As New HttpClient
            Dim 내용 As New MultipartFormDataContent
            내용.Add(New StringContent(토큰), a.p.켒())
            Dim 파일 As FileStream = File.OpenRead(DirPath & a.p.컕() & CStr(Cliente_Visualizado_id) & a.p.컕() & 폴더 & a.p.컕() & 파일명)
            내용.Add(New StreamContent(파일), 파일명, 파일명)
            Dim 주소 As String = a.p.켖컋()
            Dim 응답 As HttpResponseMessage = Await 클라이언트.PostAsync(주소, 내용)
            응답.EnsureSuccessStatusCode()
            클라이언트.Dispose()
            If 태그값(응답.Content.ReadAsStringAsync().Result, a.p.켖켰(), a.p.켢()) <> a.p.컝() Then
                MsgBox(a.p.켖켶() & 파일명)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        전송중 = False
    End Sub


    Public Function 파일선택(ByVal 필터 As String) As String()
        Dim 파일들 As String() = Nothing
        Dim 대화상자 As New OpenFileDialog

        대화상자.Multiselect = True        '파일을 다중선택할수 있도록 지정
        대화상자.Filter = 필터
        대화상자.FilterIndex = 2    '디폴트 필터 지정
        대화상자.RestoreDirectory = True


        If (대화상자.ShowDialog() = DialogResult.OK) Then

            파일들 = 대화상자.FileNames

        End If

        Return 파일들
    End Function


    Public Function 파일다운로드(ByVal 주소 As String, ByVal 폴더 As String, ByVal 파일명 As String, ByVal 덮어쓰기 As Boolean) As Boolean

        파일다운로드 = True
        If 덮어쓰기 Or Not File.Exists(폴더 & 파일명) Then
            Try

                If File.Exists(폴더 & 파일명) Then File.Delete(폴더 & 파일명)

                My.Computer.Network.DownloadFile(주소 & 파일명, 폴더 & 파일명)

            Catch ex As Exception
                MsgBox(파일명 & a.p.켌켔() & ex.Message)
                파일다운로드 = False
            End Try
        End If
    End Function


    Public Function 문자열다운로드(ByVal 주소 As String) As Object
        Dim 결과 As String = a.p.켢()

        Try
            Dim 클라이언트 As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
            결과 = 클라이언트.DownloadString(주소)
            클라이언트.Dispose()
        Catch ex As Exception
            MsgBox(a.p.켳컰() & ex.Message)
        End Try

        Return 결과
    End Function


    Public Sub 자료동기화(ByVal 구분 As String, ByVal 서버 As Integer)
        Dim 실패 As Boolean = False
        Try
            Dim 원격경로 As String = a.p.켺커() & ID_USUARIO & a.p.켺켂() & Carpetas(서버).Carpeta_Nombre & a.p.켺켂() & 구분 & a.p.켺켂()
            Dim 로컬경로 As String = DirPath & a.p.컕() & CStr(서버) & a.p.컕() & 구분 & a.p.컕()

            파일다운로드(원격경로, 로컬경로, a.p.켺켥(), True)

            Dim 목록 As String() = Split(문자열추출(File.ReadAllText(로컬경로 & a.p.켳컐()), a.p.컞켣(), a.p.컞켹()), a.p.컞컻())


            For 위치 As Integer = 1 To 목록.Count - 1

                Dim 파일명 As String = 문자열추출(목록(위치), a.p.컞켔(), a.p.컞켎())

                If Not 폴더내부경로(로컬경로, 파일명) Then
                    실패 = True
                    Continue For
                End If

                If 파일다운로드(원격경로, 로컬경로, 파일명, False) = False Then 실패 = True

                If 구분 = a.p.콁() Then

                    Dim 변환경로 As String = 로컬경로 & 파일명.Replace(a.p.켳컢(), a.p.켳컿()).Replace(a.p.켳컡(), a.p.켳컿()).Replace(a.p.켳켏(), a.p.켳컿())

                    If Not File.Exists(변환경로) Then
                        외부변환(로컬경로 & 파일명, 변환경로)
                    End If
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function 폴더내부경로(ByVal 폴더 As String, ByVal 파일명 As String) As Boolean
        Try
            Dim 기준 As String = Path.GetFullPath(폴더)
            If Not 기준.EndsWith(Path.DirectorySeparatorChar.ToString()) Then 기준 &= Path.DirectorySeparatorChar.ToString()
            Dim 전체 As String = Path.GetFullPath(폴더 & 파일명)
            Return 전체.Length > 기준.Length AndAlso 전체.StartsWith(기준, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub 이미지저장(ByVal 경로 As String, ByVal 이미지 As Image, ByVal 품질 As Long)
        If 품질 < 0 OrElse 품질 > 100 Then
            Throw New ArgumentOutOfRangeException(a.p.켳컴())
        End If
        Dim 품질값 As System.Drawing.Imaging.EncoderParameter = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 품질)
        Dim 코덱 As System.Drawing.Imaging.ImageCodecInfo = 인코더찾기(a.p.켳콇())
        Dim 매개변수 As System.Drawing.Imaging.EncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)

        매개변수.Param(0) = 품질값
        이미지.Save(경로, 코덱, 매개변수)
    End Sub

    Private Function 인코더찾기(ByVal 형식 As String) As System.Drawing.Imaging.ImageCodecInfo
        Dim 인코더들 As System.Drawing.Imaging.ImageCodecInfo() = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders
        Dim 위치 As Integer
        For 위치 = 0 To 인코더들.Length - 1
            If 인코더들(위치).MimeType = 형식 Then
                Return 인코더들(위치)
            End If
        Next
        Return Nothing
    End Function

    Public Function 태그값(ByVal 내용 As String, ByVal 태그 As String, Optional ByVal 기본값 As String = "") As String

        Dim 결과 As String = 문자열추출(내용, a.p.켳켸() & 태그 & a.p.켳켜(), a.p.켳켯() & 태그 & a.p.켳켜())

        If 결과 = a.p.켢() And 기본값 <> a.p.켢() Then
            결과 = 기본값
        End If
        Return 결과
    End Function
    Public Function 태그생성(ByVal 태그 As String, ByVal 값 As String) As String
        Return a.p.켳켸() & 태그 & a.p.켳켜() & 값 & a.p.켳켯() & 태그 & a.p.켳켜()
    End Function

    Public Function 태그값읽기(ByVal 내용 As String, ByVal 태그 As String, Optional ByVal 기본값 As String = "") As String
        Dim 결과 As String = a.p.켢()

        결과 = 문자열추출(내용, a.p.켳켸() & 태그 & a.p.켳켜(), a.p.켳켯() & 태그 & a.p.켳켜())
        If 결과 = a.p.켢() And 기본값 <> a.p.켢() Then
            결과 = 기본값
        End If
        Return 결과
    End Function
    Public Function 문자열추출(ByVal 원문 As String, ByVal 시작 As String, ByVal 끝 As String) As String
        Dim 결과 As String = a.p.켢()
        Try


            Dim 시작위치 As Integer = 원문.ToLower.IndexOf(시작.ToLower)
            If 시작위치 >= 0 Then
                시작위치 += 시작.Length
                Dim 길이 As Integer = 원문.ToLower.IndexOf(끝.ToLower, 시작위치) - 시작위치
                결과 = 원문.Substring(시작위치, 길이)
            End If
        Catch ex As Exception
            결과 = a.p.켢()

        End Try

        Return 결과

    End Function

    Public Function 태그문자열(ByVal 태그 As String, ByVal 값 As String) As Object

        Dim 결과 As String = a.p.켢()

        If 값 <> a.p.켢() Then
            결과 = a.p.켳켸() & 태그 & a.p.켳켜() & 값 & a.p.켳켯() & 태그 & a.p.켳켜()
        End If
        태그문자열 = 결과

    End Function

    Public Function 밝기조정(ByVal 색 As Color, ByVal 변화량 As Integer) As Color
        Dim R As Integer = 색.R + 변화량
        Dim G As Integer = 색.G + 변화량
        Dim B As Integer = 색.B + 변화량
        If R < 0 Then R = 0
        If R > 255 Then R = 255
        If G < 0 Then G = 0
        If G > 255 Then G = 255

        If B < 0 Then B = 0
        If B > 255 Then B = 255

        밝기조정 = Drawing.Color.FromArgb(255, R, G, B)

    End Function

    Public Function 암호화(ByVal 평문 As String) As String
        Dim 암호기 As New 공용모듈.암호화도구(Clave_QueryString)
        Return 암호기.암호화(평문)
    End Function
    Public Function 키형식(ByVal 키 As String) As String

        Try
            키형식 = 키.Substring(0, 4) & a.p.컞컺() & 키.Substring(4, 4) & a.p.컞컺() & 키.Substring(8, 4) & a.p.컞컺() & 키.Substring(12, 4) & a.p.컞컺() & 키.Substring(16, 4)
        Catch ex As Exception
            키형식 = a.p.켳컙()
        End Try


    End Function


    Public Function 웹문자열(ByVal 주소 As String) As String
        Dim 결과 As String
        Try
            Dim 클라이언트 As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
            결과 = 클라이언트.DownloadString(주소)
        Catch ex As Exception
            결과 = a.p.켢()
        End Try
        Return 결과

    End Function

    Public Sub 외부변환(ByVal 원본 As String, ByVal 대상 As String)

        Dim 시작정보 As ProcessStartInfo = New ProcessStartInfo With {.FileName = DirPath & a.p.켳컋()}


        시작정보.Arguments = a.p.켳켰() & 원본 & a.p.켳켶() & 대상
        시작정보.CreateNoWindow = True
        시작정보.UseShellExecute = False
        Dim 변환프로세스 As New Process With {.StartInfo = 시작정보}
        변환프로세스.Start()
        변환프로세스.WaitForExit()
    End Sub



    Public Sub 문서변환(ByVal 원본 As String, ByVal 대상 As String)
        Dim 설정 As String = File.ReadAllText(DirPath & a.p.컕() & CStr(Cliente_Visualizado_id) & a.p.켳컔())
        Dim 옵션값 As String = 태그문자열값(설정, a.p.켳켁())
        Dim 구분값 As String = 태그문자열값(설정, a.p.켳켤())
        Dim 추가옵션 As String = a.p.켢()
        Select Case Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion
            Case a.p.켁()
                추가옵션 = a.p.켳켱()
                If 구분값 = a.p.켻() Then
                    추가옵션 &= a.p.켳컣()
                End If
            Case a.p.켤()
                추가옵션 = a.p.켳켓()
                If 구분값 = a.p.켻() Then
                    추가옵션 &= a.p.켳켬()
                End If
        End Select


        Dim 인수 As String = a.p.켳켻() & 원본 & a.p.켳켠() & 추가옵션 & a.p.켳켕() & 옵션값 & a.p.켳켠() & 대상
        Dim 시작정보 As ProcessStartInfo = New ProcessStartInfo With {.FileName = DirPath & a.p.켳컋(), .Arguments = 인수, .CreateNoWindow = True, .UseShellExecute = False}
        Dim 변환프로세스 As New Process With {.StartInfo = 시작정보}
        변환프로세스.Start()
        변환프로세스.WaitForExit()
    End Sub

    Private Function 태그문자열값(ByVal 내용 As String, ByVal 태그 As String) As String
        Return 태그값(내용, 태그, a.p.켢())
    End Function

    Public Sub 이미지변환(ByVal 원본 As Object, ByVal 대상 As Object)
        Dim 추가옵션 As String = a.p.켢()
        Select Case Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion
            Case a.p.켁()
                추가옵션 &= a.p.켳켇()
            Case a.p.켤()
                추가옵션 &= a.p.켳컖()
        End Select


        Dim 인수 As String = a.p.켳켰() & 원본 & a.p.켳켠() & 추가옵션 & a.p.켳콁() & 대상

        Dim 시작정보 As ProcessStartInfo = New ProcessStartInfo With {.FileName = DirPath & a.p.켳컋(), .Arguments = 인수, .CreateNoWindow = True, .UseShellExecute = False}
        Dim 변환프로세스 As New Process With {.StartInfo = 시작정보}
        변환프로세스.Start()
        변환프로세스.WaitForExit()
    End Sub

    Public Function QR코드생성(ByVal 내용 As String) As Bitmap
        Dim 코드데이터 As QRCoder.QRCodeData
        Dim 생성기 As QRCoder.QRCodeGenerator
        Dim 코드 As QRCoder.QRCode

        생성기 = New QRCoder.QRCodeGenerator
        코드데이터 = 생성기.CreateQrCode(내용, QRCoder.QRCodeGenerator.ECCLevel.Q)

        코드 = New QRCoder.QRCode(코드데이터)
        Return 코드.GetGraphic(7)
    End Function


    Public Function 항목번호찾기(ByVal 이름 As String) As Integer
        Dim 결과 As Integer = 0
        For 위치 As Integer = 1 To Tabla_paneles_guardieros_num
            If Tabla_paneles_guardieros(위치).ID = 이름 Then
                결과 = 위치
                Exit For
            End If
        Next
        Return 결과
    End Function


    ' Color <-> "RRGGBB" (six hex digits, no #), the form the playlist and config files keep.
    Public Function Conv_Color(ByVal Color As Color) As String
        Return Color.R.ToString("X2") & Color.G.ToString("X2") & Color.B.ToString("X2")
    End Function

    Public Function Conv_Color(ByVal Codigo As String) As Color
        Try
            Return Color.FromArgb(255, Convert.ToInt32(Codigo.Substring(0, 2), 16), Convert.ToInt32(Codigo.Substring(2, 2), 16), Convert.ToInt32(Codigo.Substring(4, 2), 16))
        Catch ex As Exception
            Return Color.Empty
        End Try
    End Function

    ' A name as it may go to the server and into a path: letters, digits, spaces, - and _.
    Public Function Limpiar_Texto(ByVal Texto As String) As String
        Dim Resultado As New StringBuilder
        For Each Letra As Char In If(Texto, "")
            If Char.IsLetterOrDigit(Letra) OrElse Letra = " "c OrElse Letra = "-"c OrElse Letra = "_"c Then Resultado.Append(Letra)
        Next
        Return Resultado.ToString.Trim
    End Function

    ' Sends a file of the shown folder (DirPath\<folder index>\<section>\<file>) to the server,
    ' for the folder's screen named Carpeta. Esperar: wait for the answer.
    Public Sub Crear_Visor(ByVal Carpeta As String, ByVal Seccion As String, ByVal Archivo As String, ByVal Esperar As Boolean)
        Dim Ruta As String = Path.Combine(DirPath, CStr(Cliente_Visualizado_id), Seccion, Archivo)
        Dim Direccion As String = My.Settings.Servidor & "subir?carpeta=" & WebUtility.UrlEncode(Carpeta) & "&seccion=" & WebUtility.UrlEncode(Seccion) & "&usuario=" & WebUtility.UrlEncode(ID_USUARIO)
        Try
            Dim Cliente As New WebClient
            If Esperar Then
                Cliente.UploadFile(Direccion, Ruta)
                Cliente.Dispose()
            Else
                Cliente.UploadFileAsync(New Uri(Direccion), Ruta)
            End If
        Catch ex As Exception
            MsgBox(Archivo & ": " & ex.Message)
        End Try
    End Sub

End Module
End Namespace
