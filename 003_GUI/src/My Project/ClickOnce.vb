'The ClickOnce deployment the MDI's title shows (System.Deployment's ApplicationDeployment). Mono's System.Deployment
'has no ApplicationDeployment, so it is reached late-bound, and a program run here is not network-deployed.
Module ClickOnce
    Private ReadOnly _type As Type = Type.GetType("System.Deployment.Application.ApplicationDeployment, System.Deployment, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False)

    ReadOnly Property IsNetworkDeployed As Boolean
        Get
            Return _type IsNot Nothing AndAlso CBool(_type.GetProperty("IsNetworkDeployed").GetValue(Nothing))
        End Get
    End Property

    ReadOnly Property CurrentVersion As Version
        Get
            Return CType(CallByName(_type.GetProperty("CurrentDeployment").GetValue(Nothing), "CurrentVersion", CallType.Get), Version)
        End Get
    End Property
End Module
