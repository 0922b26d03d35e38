'*******************************************************************************
'   スタブ: ClickOnce 配置 (System.Deployment.Application と My.Application.Deployment)
'   の代わり。Mono の System.Deployment は空なので、ClickOnce で配置されていない
'   プログラムとして答える: CurrentDeployment は InvalidDeploymentException を投げる。
'*******************************************************************************
Namespace Global.System.Deployment.Application

    Public Class InvalidDeploymentException
        Inherits SystemException

        Public Sub New(ByVal strMessage As String)
            MyBase.New(strMessage)
        End Sub
    End Class

    Public Class ApplicationDeployment
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidDeploymentException("Application identity is not set.")
            End Get
        End Property

        ''' <summary>
        ''' CurrentVersion is always Nothing in this stub, whereas the library returns the deployed
        ''' application's version.
        ''' </summary>
        Public ReadOnly Property CurrentVersion As Version
            Get
                Return Nothing
            End Get
        End Property
    End Class
End Namespace

Namespace My
    Partial Friend Class MyApplication
        Public ReadOnly Property Deployment As Global.System.Deployment.Application.ApplicationDeployment
            Get
                Return Global.System.Deployment.Application.ApplicationDeployment.CurrentDeployment
            End Get
        End Property
    End Class
End Namespace
