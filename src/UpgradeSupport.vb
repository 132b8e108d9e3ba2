Option Strict Off
Option Explicit On

''' <summary>
''' All five COM objects are created together when this module is first used, so each library must
''' be registered on the machine even if only one object is needed.
''' </summary>
Module UpgradeSupport
	
    ''' <summary>
    ''' A reference to Global object
    ''' </summary>
    Friend ExcelGlobal_definst As Microsoft.Office.Interop.Excel.Global = New Microsoft.Office.Interop.Excel.GlobalClass()
	
    ''' <summary>
    ''' A reference to the Microsoft Word application object.
    ''' </summary>
    Friend WordGlobal_definst As Microsoft.Office.Interop.Word.Global = New Microsoft.Office.Interop.Word.GlobalClass()

    ''' <summary>
    ''' A reference to the Microsoft Access application object.
    ''' </summary>
    Friend AccessApplication_definst As Microsoft.Office.Interop.Access.Application = New Microsoft.Office.Interop.Access.ApplicationClass()

    ''' <summary>
    ''' A reference to the Microsoft Outlook application object.
    ''' </summary>
    Friend OutlookApplication_definst As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.ApplicationClass()

    ''' <summary>
    ''' A reference to the Microsoft Jet (DAO) dbEngine object.
    ''' </summary>
    Friend DAODBEngine_definst As dao.DBEngine = New dao.DBEngineClass()

End Module
