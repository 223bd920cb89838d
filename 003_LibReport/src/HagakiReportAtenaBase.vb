' Derives from HagakiReportBase without adding members, so it is not abstract.
Imports System.Data.SqlClient
Imports LibCommon.Report
Imports LibCommon
Imports LibCommon.HagakiDesign

Public Class HagakiReportAtenaBase
    Inherits HagakiReportBase
End Class
