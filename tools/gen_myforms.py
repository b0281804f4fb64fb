#!/usr/bin/env python3
"""Writes 003_GUI/src/My Project/MyForms.CSharp.vb: a My.Forms property (the default instance, as the VB compiler
makes them) for each C# form that the VB code opens through My.Forms and that GUI.CSharp builds.
Usage: tools/gen_myforms.py <names of the C# forms GUI.CSharp builds>"""
import sys
wanted = """BillingNavigator_LiveMVR ClientEntry_OBDAVIO ClientLossReportScreen ClientResidualServicesReportScreen
ClientValuationReportScreen DACHQueryFileImport DocumentLogReportScreen DocumentsMoveFromOldTableToNew DriverDetailReportScreen
DrugPoolEligibilityReportScreen DrugRandomizerNavigator DrugSelectionTest EmployeeActivityReportScreen FMCSAAutoProcess
FollowUpTestNavigator GoogleAPISync GoogleCalendarSetup HOSMassUpdate HoursOfService MVRDACHNavigator MoveDriverPrompt
OnsiteContractReportTemplateEntry SearchNavigator SendEmailTest TrainingMassEntry WebAppEntry
ServiceItemEntry DriverFollowUpTestingEntry SafetyScoreEntry DriverAnnualReviewForm DriverEntry ClientContactEntry MVRViewer""".split()
built = set(sys.argv[1:])
names = [n for n in wanted if n in built]
props = ''.join('''
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_{0} As Global.GUI.{0}
            Public Property {0} As Global.GUI.{0}
                Get
                    m_{0} = Create__Instance__(m_{0})
                    Return m_{0}
                End Get
                Set(value As Global.GUI.{0})
                    If value Is m_{0} Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_{0})
                End Set
            End Property
'''.format(n) for n in names)
open('003_GUI/src/My Project/MyForms.CSharp.vb', 'w').write('''Namespace My
    'My.Forms' default instances of the C# forms (another assembly, so the compiler does not make these itself).
    'Written by tools/gen_myforms.py.
    Partial Friend Module MyProject
        Partial Friend NotInheritable Class MyForms
''' + props + '''        End Class
    End Module
End Namespace
''')
print(len(names), 'forms:', ' '.join(names))
