' My.Resources: images from Resources.resx; its string members are names for the string table a.o (a.o.vb).
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property b_save_white() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_save_white", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property b_save_blue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_save_blue", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property b_save_green_c() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_save_green_c", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property DHLogo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DHLogo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 끝 As String = Global.a.o.끝
        Friend ReadOnly Property 네트워크경로이동실패 As String = Global.a.o.네트워크경로이동실패
        Friend ReadOnly Property 대체소속데이터없음 As String = Global.a.o.대체소속데이터없음
        Friend ReadOnly Property 덑 As String = Global.a.o.덑
        Friend ReadOnly Property 덙 As String = Global.a.o.덙
        Friend ReadOnly Property 덜 As String = Global.a.o.덜
        Friend ReadOnly Property 덞 As String = Global.a.o.덞
        Friend ReadOnly Property 덠 As String = Global.a.o.덠
        Friend ReadOnly Property 덡 As String = Global.a.o.덡
        Friend ReadOnly Property 덡덷 As String = Global.a.o.덡덷
        Friend ReadOnly Property 덡뎍 As String = Global.a.o.덡뎍
        Friend ReadOnly Property 덡뎮 As String = Global.a.o.덡뎮
        Friend ReadOnly Property 덦 As String = Global.a.o.덦
        Friend ReadOnly Property 덨 As String = Global.a.o.덨
        Friend ReadOnly Property 데이터베이스백업실패 As String = Global.a.o.데이터베이스백업실패
        Friend ReadOnly Property 덳 As String = Global.a.o.덳
        Friend ReadOnly Property 덺 As String = Global.a.o.덺
        Friend ReadOnly Property 뎋 As String = Global.a.o.뎋
        Friend ReadOnly Property 뎍 As String = Global.a.o.뎍
        Friend ReadOnly Property 뎐 As String = Global.a.o.뎐
        Friend ReadOnly Property 뎑 As String = Global.a.o.뎑
        Friend ReadOnly Property 뎔 As String = Global.a.o.뎔
        Friend ReadOnly Property 뎘 As String = Global.a.o.뎘
        Friend ReadOnly Property 뎙 As String = Global.a.o.뎙
        Friend ReadOnly Property 뎢 As String = Global.a.o.뎢
        Friend ReadOnly Property 뎥 As String = Global.a.o.뎥
        Friend ReadOnly Property 뎩 As String = Global.a.o.뎩
        Friend ReadOnly Property 뎫 As String = Global.a.o.뎫
        Friend ReadOnly Property 뎭 As String = Global.a.o.뎭
        Friend ReadOnly Property 뎮 As String = Global.a.o.뎮
        Friend ReadOnly Property 뎮덙 As String = Global.a.o.뎮덙
        Friend ReadOnly Property 뎯 As String = Global.a.o.뎯
        Friend ReadOnly Property 뎰 As String = Global.a.o.뎰
        Friend ReadOnly Property 뎴 As String = Global.a.o.뎴
        Friend ReadOnly Property 뎹 As String = Global.a.o.뎹
        Friend ReadOnly Property 뎺 As String = Global.a.o.뎺
        Friend ReadOnly Property 뎻 As String = Global.a.o.뎻
        Friend ReadOnly Property 뎾 As String = Global.a.o.뎾
        Friend ReadOnly Property 뎿 As String = Global.a.o.뎿
        Friend ReadOnly Property 돃 As String = Global.a.o.돃
        Friend ReadOnly Property 돈 As String = Global.a.o.돈
        Friend ReadOnly Property 돊 As String = Global.a.o.돊
        Friend ReadOnly Property 돌 As String = Global.a.o.돌
        Friend ReadOnly Property 돎 As String = Global.a.o.돎
        Friend ReadOnly Property 로그인실패 As String = Global.a.o.로그인실패
        Friend ReadOnly Property 만료 As String = Global.a.o.만료
        Friend ReadOnly Property 메일계정수정 As String = Global.a.o.메일계정수정
        Friend ReadOnly Property 백업실패 As String = Global.a.o.백업실패
        Friend ReadOnly Property 백업폴더지정실패 As String = Global.a.o.백업폴더지정실패
        Friend ReadOnly Property 비정상종료 As String = Global.a.o.비정상종료
        Friend ReadOnly Property 설정파일만들기실패 As String = Global.a.o.설정파일만들기실패
        Friend ReadOnly Property 소속정보 As String = Global.a.o.소속정보
        Friend ReadOnly Property 아이디비밀번호없음 As String = Global.a.o.아이디비밀번호없음
        Friend ReadOnly Property 암호화해제 As String = Global.a.o.암호화해제
        Friend ReadOnly Property 압축오류 As String = Global.a.o.압축오류
        Friend ReadOnly Property 압축작업오류 As String = Global.a.o.압축작업오류
        Friend ReadOnly Property 임시_CYSATRA_백업여유저장공간 As String = Global.a.o.임시_CYSATRA_백업여유저장공간
        Friend ReadOnly Property 자동로그인 As String = Global.a.o.자동로그인
        Friend ReadOnly Property 처음실행 As String = Global.a.o.처음실행
        Friend ReadOnly Property 클라이언트_로그인창 As String = Global.a.o.클라이언트_로그인창
        Friend ReadOnly Property 활동로그 As String = Global.a.o.활동로그
    End Module
End Namespace
