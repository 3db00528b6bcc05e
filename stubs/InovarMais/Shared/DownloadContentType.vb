' Stand-in for the shared core library's download kinds (InovarMais.Core.Shared.DownloadContentType), under every spelling the callers use.
Namespace Global.InovarMais.Core.Shared
    ''' <summary>How a file sent to the user is offered; the desktop saves each kind the same way, into the downloads folder.</summary>
    Public Enum DownloadContentType
        [Default]
        [Auto]
        Automatic
        Autodetect
        Attachment
        Download
        ForceDownload
        Forced
        File
        Binary
        OctetStream
        Application
        _Application
        Pdf
        PdfFormat
        RawPDF
        ApplicationPdf
        Application_pdf
        Ficheiro_Adobe_Acrobat_pdf
        Excel
        ExcelFile
        ExcelContentType
        Excel2007
        ExcelOpenXml
        Excel_97_2003_Workbook_xls
        Xls
        MicrosoftExcel
        MsExcel
        Word
        MicrosoftWord
        Doc
        Microsoft_Word_Open_XML_Format_docx
        Zip
        ZipContentType
        Application_zip
        Csv
        TextCSV
        Text
        TextPlain
        Application_txt
        Xml
    End Enum
End Namespace
