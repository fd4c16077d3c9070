' STAND-IN for the program's hidden string table (a.p), which is not part of these sources.
' It decodes nothing: each member returns its own name, unless the application settings
' (<appSettings> in the .config) hold a key of that name, whose value it returns then.
' That is how a run points a hidden server address at this machine.
Friend NotInheritable Class a

    Friend NotInheritable Class p

        Private Shared Function Valor(ByVal Nombre As String) As String
            Dim Ajuste As String = System.Configuration.ConfigurationManager.AppSettings(Nombre)
            If Ajuste Is Nothing Then Return Nombre
            Return Ajuste
        End Function

        Public Shared Function 컌() As String
            Return Valor("컌")
        End Function
        Public Shared Function 컏() As String
            Return Valor("컏")
        End Function
        Public Shared Function 컕() As String
            Return Valor("컕")
        End Function
        Public Shared Function 컚() As String
            Return Valor("컚")
        End Function
        Public Shared Function 컜() As String
            Return Valor("컜")
        End Function
        Public Shared Function 컝() As String
            Return Valor("컝")
        End Function
        Public Shared Function 컞컺() As String
            Return Valor("컞컺")
        End Function
        Public Shared Function 컞컻() As String
            Return Valor("컞컻")
        End Function
        Public Shared Function 컞켎() As String
            Return Valor("컞켎")
        End Function
        Public Shared Function 컞켔() As String
            Return Valor("컞켔")
        End Function
        Public Shared Function 컞켣() As String
            Return Valor("컞켣")
        End Function
        Public Shared Function 컞켪() As String
            Return Valor("컞켪")
        End Function
        Public Shared Function 컞켹() As String
            Return Valor("컞켹")
        End Function
        Public Shared Function 컥() As String
            Return Valor("컥")
        End Function
        Public Shared Function 컧() As String
            Return Valor("컧")
        End Function
        Public Shared Function 컮() As String
            Return Valor("컮")
        End Function
        Public Shared Function 컯() As String
            Return Valor("컯")
        End Function
        Public Shared Function 컰() As String
            Return Valor("컰")
        End Function
        Public Shared Function 컲() As String
            Return Valor("컲")
        End Function
        Public Shared Function 컵() As String
            Return Valor("컵")
        End Function
        Public Shared Function 컻() As String
            Return Valor("컻")
        End Function
        Public Shared Function 켁() As String
            Return Valor("켁")
        End Function
        Public Shared Function 켉() As String
            Return Valor("켉")
        End Function
        Public Shared Function 켌컎() As String
            Return Valor("켌컎")
        End Function
        Public Shared Function 켌컑() As String
            Return Valor("켌컑")
        End Function
        Public Shared Function 켌컒() As String
            Return Valor("켌컒")
        End Function
        Public Shared Function 켌컕() As String
            Return Valor("켌컕")
        End Function
        Public Shared Function 켌컛() As String
            Return Valor("켌컛")
        End Function
        Public Shared Function 켌컦() As String
            Return Valor("켌컦")
        End Function
        Public Shared Function 켌컩() As String
            Return Valor("켌컩")
        End Function
        Public Shared Function 켌컬() As String
            Return Valor("켌컬")
        End Function
        Public Shared Function 켌컭() As String
            Return Valor("켌컭")
        End Function
        Public Shared Function 켌컱() As String
            Return Valor("켌컱")
        End Function
        Public Shared Function 켌컳() As String
            Return Valor("켌컳")
        End Function
        Public Shared Function 켌컶() As String
            Return Valor("켌컶")
        End Function
        Public Shared Function 켌컷() As String
            Return Valor("켌컷")
        End Function
        Public Shared Function 켌컸() As String
            Return Valor("켌컸")
        End Function
        Public Shared Function 켌컺() As String
            Return Valor("켌컺")
        End Function
        Public Shared Function 켌컼() As String
            Return Valor("켌컼")
        End Function
        Public Shared Function 켌컽() As String
            Return Valor("켌컽")
        End Function
        Public Shared Function 켌켃() As String
            Return Valor("켌켃")
        End Function
        Public Shared Function 켌켅() As String
            Return Valor("켌켅")
        End Function
        Public Shared Function 켌켆() As String
            Return Valor("켌켆")
        End Function
        Public Shared Function 켌켐() As String
            Return Valor("켌켐")
        End Function
        Public Shared Function 켌켑() As String
            Return Valor("켌켑")
        End Function
        Public Shared Function 켌켒() As String
            Return Valor("켌켒")
        End Function
        Public Shared Function 켌켔() As String
            Return Valor("켌켔")
        End Function
        Public Shared Function 켌켗() As String
            Return Valor("켌켗")
        End Function
        Public Shared Function 켌켙() As String
            Return Valor("켌켙")
        End Function
        Public Shared Function 켌켚() As String
            Return Valor("켌켚")
        End Function
        Public Shared Function 켌켝() As String
            Return Valor("켌켝")
        End Function
        Public Shared Function 켌켟() As String
            Return Valor("켌켟")
        End Function
        Public Shared Function 켌켡() As String
            Return Valor("켌켡")
        End Function
        Public Shared Function 켌켧() As String
            Return Valor("켌켧")
        End Function
        Public Shared Function 켌켪() As String
            Return Valor("켌켪")
        End Function
        Public Shared Function 켌켮() As String
            Return Valor("켌켮")
        End Function
        Public Shared Function 켌켲() As String
            Return Valor("켌켲")
        End Function
        Public Shared Function 켌켵() As String
            Return Valor("켌켵")
        End Function
        Public Shared Function 켌켷() As String
            Return Valor("켌켷")
        End Function
        Public Shared Function 켌켽() As String
            Return Valor("켌켽")
        End Function
        Public Shared Function 켌켾() As String
            Return Valor("켌켾")
        End Function
        Public Shared Function 켌켿() As String
            Return Valor("켌켿")
        End Function
        Public Shared Function 켌콀() As String
            Return Valor("켌콀")
        End Function
        Public Shared Function 켌콃() As String
            Return Valor("켌콃")
        End Function
        Public Shared Function 켌콄() As String
            Return Valor("켌콄")
        End Function
        Public Shared Function 켌콅() As String
            Return Valor("켌콅")
        End Function
        Public Shared Function 켌콆() As String
            Return Valor("켌콆")
        End Function
        Public Shared Function 켎() As String
            Return Valor("켎")
        End Function
        Public Shared Function 켒() As String
            Return Valor("켒")
        End Function
        Public Shared Function 켖컋() As String
            Return Valor("켖컋")
        End Function
        Public Shared Function 켖컙() As String
            Return Valor("켖컙")
        End Function
        Public Shared Function 켖켯() As String
            Return Valor("켖켯")
        End Function
        Public Shared Function 켖켰() As String
            Return Valor("켖켰")
        End Function
        Public Shared Function 켖켶() As String
            Return Valor("켖켶")
        End Function
        Public Shared Function 켗() As String
            Return Valor("켗")
        End Function
        Public Shared Function 켘() As String
            Return Valor("켘")
        End Function
        Public Shared Function 켞() As String
            Return Valor("켞")
        End Function
        Public Shared Function 켢() As String
            Return Valor("켢")
        End Function
        Public Shared Function 켤() As String
            Return Valor("켤")
        End Function
        Public Shared Function 켭() As String
            Return Valor("켭")
        End Function
        Public Shared Function 켮() As String
            Return Valor("켮")
        End Function
        Public Shared Function 켳컋() As String
            Return Valor("켳컋")
        End Function
        Public Shared Function 켳컌() As String
            Return Valor("켳컌")
        End Function
        Public Shared Function 켳컍() As String
            Return Valor("켳컍")
        End Function
        Public Shared Function 켳컏() As String
            Return Valor("켳컏")
        End Function
        Public Shared Function 켳컐() As String
            Return Valor("켳컐")
        End Function
        Public Shared Function 켳컔() As String
            Return Valor("켳컔")
        End Function
        Public Shared Function 켳컖() As String
            Return Valor("켳컖")
        End Function
        Public Shared Function 켳컗() As String
            Return Valor("켳컗")
        End Function
        Public Shared Function 켳컘() As String
            Return Valor("켳컘")
        End Function
        Public Shared Function 켳컙() As String
            Return Valor("켳컙")
        End Function
        Public Shared Function 켳컚() As String
            Return Valor("켳컚")
        End Function
        Public Shared Function 켳컜() As String
            Return Valor("켳컜")
        End Function
        Public Shared Function 켳컞() As String
            Return Valor("켳컞")
        End Function
        Public Shared Function 켳컟() As String
            Return Valor("켳컟")
        End Function
        Public Shared Function 켳컡() As String
            Return Valor("켳컡")
        End Function
        Public Shared Function 켳컢() As String
            Return Valor("켳컢")
        End Function
        Public Shared Function 켳컣() As String
            Return Valor("켳컣")
        End Function
        Public Shared Function 켳컥() As String
            Return Valor("켳컥")
        End Function
        Public Shared Function 켳컨() As String
            Return Valor("켳컨")
        End Function
        Public Shared Function 켳컫() As String
            Return Valor("켳컫")
        End Function
        Public Shared Function 켳컮() As String
            Return Valor("켳컮")
        End Function
        Public Shared Function 켳컯() As String
            Return Valor("켳컯")
        End Function
        Public Shared Function 켳컰() As String
            Return Valor("켳컰")
        End Function
        Public Shared Function 켳컲() As String
            Return Valor("켳컲")
        End Function
        Public Shared Function 켳컴() As String
            Return Valor("켳컴")
        End Function
        Public Shared Function 켳컻() As String
            Return Valor("켳컻")
        End Function
        Public Shared Function 켳컿() As String
            Return Valor("켳컿")
        End Function
        Public Shared Function 켳켁() As String
            Return Valor("켳켁")
        End Function
        Public Shared Function 켳켂() As String
            Return Valor("켳켂")
        End Function
        Public Shared Function 켳켇() As String
            Return Valor("켳켇")
        End Function
        Public Shared Function 켳켋() As String
            Return Valor("켳켋")
        End Function
        Public Shared Function 켳켌() As String
            Return Valor("켳켌")
        End Function
        Public Shared Function 켳켎() As String
            Return Valor("켳켎")
        End Function
        Public Shared Function 켳켏() As String
            Return Valor("켳켏")
        End Function
        Public Shared Function 켳켓() As String
            Return Valor("켳켓")
        End Function
        Public Shared Function 켳켔() As String
            Return Valor("켳켔")
        End Function
        Public Shared Function 켳켕() As String
            Return Valor("켳켕")
        End Function
        Public Shared Function 켳켖() As String
            Return Valor("켳켖")
        End Function
        Public Shared Function 켳켗() As String
            Return Valor("켳켗")
        End Function
        Public Shared Function 켳켜() As String
            Return Valor("켳켜")
        End Function
        Public Shared Function 켳켠() As String
            Return Valor("켳켠")
        End Function
        Public Shared Function 켳켢() As String
            Return Valor("켳켢")
        End Function
        Public Shared Function 켳켣() As String
            Return Valor("켳켣")
        End Function
        Public Shared Function 켳켤() As String
            Return Valor("켳켤")
        End Function
        Public Shared Function 켳켥() As String
            Return Valor("켳켥")
        End Function
        Public Shared Function 켳켩() As String
            Return Valor("켳켩")
        End Function
        Public Shared Function 켳켬() As String
            Return Valor("켳켬")
        End Function
        Public Shared Function 켳켯() As String
            Return Valor("켳켯")
        End Function
        Public Shared Function 켳켰() As String
            Return Valor("켳켰")
        End Function
        Public Shared Function 켳켱() As String
            Return Valor("켳켱")
        End Function
        Public Shared Function 켳켳() As String
            Return Valor("켳켳")
        End Function
        Public Shared Function 켳켴() As String
            Return Valor("켳켴")
        End Function
        Public Shared Function 켳켶() As String
            Return Valor("켳켶")
        End Function
        Public Shared Function 켳켸() As String
            Return Valor("켳켸")
        End Function
        Public Shared Function 켳켹() As String
            Return Valor("켳켹")
        End Function
        Public Shared Function 켳켺() As String
            Return Valor("켳켺")
        End Function
        Public Shared Function 켳켻() As String
            Return Valor("켳켻")
        End Function
        Public Shared Function 켳켼() As String
            Return Valor("켳켼")
        End Function
        Public Shared Function 켳콁() As String
            Return Valor("켳콁")
        End Function
        Public Shared Function 켳콂() As String
            Return Valor("켳콂")
        End Function
        Public Shared Function 켳콇() As String
            Return Valor("켳콇")
        End Function
        Public Shared Function 켳콈() As String
            Return Valor("켳콈")
        End Function
        Public Shared Function 켳콉() As String
            Return Valor("켳콉")
        End Function
        Public Shared Function 켹() As String
            Return Valor("켹")
        End Function
        Public Shared Function 켺커() As String
            Return Valor("켺커")
        End Function
        Public Shared Function 켺켂() As String
            Return Valor("켺켂")
        End Function
        Public Shared Function 켺켥() As String
            Return Valor("켺켥")
        End Function
        Public Shared Function 켻() As String
            Return Valor("켻")
        End Function
        Public Shared Function 콁() As String
            Return Valor("콁")
        End Function
        Public Shared Function 콅() As String
            Return Valor("콅")
        End Function
        Public Shared Function 콈() As String
            Return Valor("콈")
        End Function

    End Class

End Class
