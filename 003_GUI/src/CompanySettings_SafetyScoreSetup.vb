' Lets a user edit twelve score rows of a CompanySettings object through text boxes and write the
' edits back into it. SetValues stores the settings object in _settings and fills every box from
' it. GetUserEdits later reads the boxes back into that same stored object, so it depends on
' SetValues having been called first. Each row has a name plus passenger, hazmat and general
' numbers, and only the eighth row (index 7) also carries three warning values.
Imports Logic

Public Class CompanySettings_SafetyScoreSetup
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set only by SetValues and written by GetUserEdits, so it is Nothing until SetValues runs.
    ''' </summary>
    Private _settings As CompanySettings

    ''' <summary>
    ''' Copies the box texts into _settings in a fixed order: all names first, then passenger,
    ''' hazmat and general values, then the eighth row's warnings. Box N maps to scores(N - 1), so
    ''' txtScoreName1 fills scores(0).
    ''' </summary>
    Public Sub GetUserEdits()
        With _settings
            .scores(0).name = txtScoreName1.Text
            .scores(1).name = txtScoreName2.Text
            .scores(2).name = txtScoreName3.Text
            .scores(3).name = txtScoreName4.Text
            .scores(4).name = txtScoreName5.Text
            .scores(5).name = txtScoreName6.Text
            .scores(6).name = txtScoreName7.Text
            .scores(7).name = txtScoreName8.Text
            .scores(8).name = txtScoreName9.Text
            .scores(9).name = txtScoreName10.Text
            .scores(10).name = txtScoreName11.Text
            .scores(11).name = txtScoreName12.Text

            ' CDbl parses with the current culture and throws on empty or non-numeric text.
            ' Assignments already made before the throw stay in _settings. For example, if
            ' txtScorePassenger3 holds "abc", all twelve names and the first two passenger values
            ' are already updated when the exception leaves.
            .scores(0).passenger = CDbl(txtScorePassenger1.Text)
            .scores(1).passenger = CDbl(txtScorePassenger2.Text)
            .scores(2).passenger = CDbl(txtScorePassenger3.Text)
            .scores(3).passenger = CDbl(txtScorePassenger4.Text)
            .scores(4).passenger = CDbl(txtScorePassenger5.Text)
            .scores(5).passenger = CDbl(txtScorePassenger6.Text)
            .scores(6).passenger = CDbl(txtScorePassenger7.Text)
            .scores(7).passenger = CDbl(txtScorePassenger8.Text)
            .scores(8).passenger = CDbl(txtScorePassenger9.Text)
            .scores(9).passenger = CDbl(txtScorePassenger10.Text)
            .scores(10).passenger = CDbl(txtScorePassenger11.Text)
            .scores(11).passenger = CDbl(txtScorePassenger12.Text)

            .scores(0).hazmat = CDbl(txtScoreHazmat1.Text)
            .scores(1).hazmat = CDbl(txtScoreHazmat2.Text)
            .scores(2).hazmat = CDbl(txtScoreHazmat3.Text)
            .scores(3).hazmat = CDbl(txtScoreHazmat4.Text)
            .scores(4).hazmat = CDbl(txtScoreHazmat5.Text)
            .scores(5).hazmat = CDbl(txtScoreHazmat6.Text)
            .scores(6).hazmat = CDbl(txtScoreHazmat7.Text)
            .scores(7).hazmat = CDbl(txtScoreHazmat8.Text)
            .scores(8).hazmat = CDbl(txtScoreHazmat9.Text)
            .scores(9).hazmat = CDbl(txtScoreHazmat10.Text)
            .scores(10).hazmat = CDbl(txtScoreHazmat11.Text)
            .scores(11).hazmat = CDbl(txtScoreHazmat12.Text)

            .scores(0).general = CDbl(txtScoreGeneral1.Text)
            .scores(1).general = CDbl(txtScoreGeneral2.Text)
            .scores(2).general = CDbl(txtScoreGeneral3.Text)
            .scores(3).general = CDbl(txtScoreGeneral4.Text)
            .scores(4).general = CDbl(txtScoreGeneral5.Text)
            .scores(5).general = CDbl(txtScoreGeneral6.Text)
            .scores(6).general = CDbl(txtScoreGeneral7.Text)
            .scores(7).general = CDbl(txtScoreGeneral8.Text)
            .scores(8).general = CDbl(txtScoreGeneral9.Text)
            .scores(9).general = CDbl(txtScoreGeneral10.Text)
            .scores(10).general = CDbl(txtScoreGeneral11.Text)
            .scores(11).general = CDbl(txtScoreGeneral12.Text)

            ' These warning values exist only for scores(7), which is the row shown in the boxes
            ' numbered 8.
            .scores(7).warninggeneral = CDbl(txtScore8Warning.Text)
            .scores(7).warninghazmat = CDbl(txtScore8WarningHazmat.Text)
            .scores(7).warningpassenger = CDbl(txtScore8WarningPassenger.Text)
        End With
    End Sub

    ''' <summary>
    ''' Stores the settings so GetUserEdits can write into them, then shows each score field in its
    ''' box. Calling it again replaces the object that later edits go to.
    ''' </summary>
    Public Sub SetValues(ByVal settings As CompanySettings)
        _settings = settings
        With settings
            txtScoreName1.Text = .scores(0).name
            txtScoreName2.Text = .scores(1).name
            txtScoreName3.Text = .scores(2).name
            txtScoreName4.Text = .scores(3).name
            txtScoreName5.Text = .scores(4).name
            txtScoreName6.Text = .scores(5).name
            txtScoreName7.Text = .scores(6).name
            txtScoreName8.Text = .scores(7).name
            txtScoreName9.Text = .scores(8).name
            txtScoreName10.Text = .scores(9).name
            txtScoreName11.Text = .scores(10).name
            txtScoreName12.Text = .scores(11).name

            ' The Double is converted to text implicitly using the current culture, which is the
            ' same culture CDbl uses in GetUserEdits. So 2.5 shows as "2.5" under a dot-decimal
            ' culture and as "2,5" under a comma-decimal culture, and either text parses back to
            ' 2.5.
            txtScorePassenger1.Text = .scores(0).passenger
            txtScorePassenger2.Text = .scores(1).passenger
            txtScorePassenger3.Text = .scores(2).passenger
            txtScorePassenger4.Text = .scores(3).passenger
            txtScorePassenger5.Text = .scores(4).passenger
            txtScorePassenger6.Text = .scores(5).passenger
            txtScorePassenger7.Text = .scores(6).passenger
            txtScorePassenger8.Text = .scores(7).passenger
            txtScorePassenger9.Text = .scores(8).passenger
            txtScorePassenger10.Text = .scores(9).passenger
            txtScorePassenger11.Text = .scores(10).passenger
            txtScorePassenger12.Text = .scores(11).passenger

            txtScoreHazmat1.Text = .scores(0).hazmat
            txtScoreHazmat2.Text = .scores(1).hazmat
            txtScoreHazmat3.Text = .scores(2).hazmat
            txtScoreHazmat4.Text = .scores(3).hazmat
            txtScoreHazmat5.Text = .scores(4).hazmat
            txtScoreHazmat6.Text = .scores(5).hazmat
            txtScoreHazmat7.Text = .scores(6).hazmat
            txtScoreHazmat8.Text = .scores(7).hazmat
            txtScoreHazmat9.Text = .scores(8).hazmat
            txtScoreHazmat10.Text = .scores(9).hazmat
            txtScoreHazmat11.Text = .scores(10).hazmat
            txtScoreHazmat12.Text = .scores(11).hazmat

            txtScoreGeneral1.Text = .scores(0).general
            txtScoreGeneral2.Text = .scores(1).general
            txtScoreGeneral3.Text = .scores(2).general
            txtScoreGeneral4.Text = .scores(3).general
            txtScoreGeneral5.Text = .scores(4).general
            txtScoreGeneral6.Text = .scores(5).general
            txtScoreGeneral7.Text = .scores(6).general
            txtScoreGeneral8.Text = .scores(7).general
            txtScoreGeneral9.Text = .scores(8).general
            txtScoreGeneral10.Text = .scores(9).general
            txtScoreGeneral11.Text = .scores(10).general
            txtScoreGeneral12.Text = .scores(11).general

            ' Shows the eighth row's three warning values. These are the same fields GetUserEdits
            ' writes back from these boxes.
            txtScore8Warning.Text = .scores(7).warninggeneral
            txtScore8WarningHazmat.Text = .scores(7).warninghazmat
            txtScore8WarningPassenger.Text = .scores(7).warningpassenger

        End With


    End Sub


    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
    End Sub

End Class
