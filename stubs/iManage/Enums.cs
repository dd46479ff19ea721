/*
 * Stand-in for the document management client API (the server cannot be had here): the enums
 * that the add-in and the interop part use. Profile attribute numbers follow the add-in's caption
 * table (Globals.GetCaptionName): 0 database, 1 number, ... 25-54 Custom1-30, 81 edit time,
 * 82 extension.
 */
namespace Com.Interwoven.WorkSite.iManage
{
    public enum imProfileAttributeID
    {
        imProfileDatabase = 0, imProfileDocNum = 1, imProfileVersion = 2, imProfileDescription = 3,
        imProfileType = 7, imProfileEditDate = 10, imProfileCreateDate = 11,
        imProfileCustom1 = 25, imProfileCustom2, imProfileCustom3, imProfileCustom4, imProfileCustom5,
        imProfileCustom6, imProfileCustom7, imProfileCustom8, imProfileCustom9, imProfileCustom10,
        imProfileCustom11, imProfileCustom12, imProfileCustom22 = 46, imProfileCustom29 = 53, imProfileCustom30 = 54,
        imProfileEditTime = 81, imProfileExtension = 82, imProfileContainerID = 100
    }

    public enum imObjectType
    {
        imTypeDocument, imTypeContentShortcut, imTypeWorkspace, imTypeTab, imTypeDocumentFolder,
        imTypeSearchFolder, imTypeSubscriptionFolder, imTypeFolderShortcut
    }

    public enum imGetCopyOptions { imNativeFormat }

    public enum imHistEvent { imHistoryExport }
}
