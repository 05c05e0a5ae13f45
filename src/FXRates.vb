Imports System.IO

''' <summary>
''' The user's exchange rates: what one unit of each currency is worth in US dollars. They are
''' kept in FXRates.xml in the program's folder; with no such file there are no rates yet.
''' </summary>
Public Class FXRates
    ' Currency to rate, as the research looks them up.
    Public m_FXList As New SortedList(Of String, Decimal)
    ' The same rates as the table that the FX Rates grid binds, with the columns CCY and RATE.
    ' RATE holds the text typed, so that frmFXRates checks it before it is saved.
    Public Rates As New DataTable("FXRate")

    Public Sub New()
        Rates.Columns.Add("CCY", GetType(String))
        Rates.Columns.Add("RATE", GetType(String))
        If File.Exists(RatesFile()) Then Rates.ReadXml(RatesFile())
        For Each row As DataRow In Rates.Rows
            m_FXList.Item(row("CCY")) = Decimal.Parse(row("RATE"))
        Next
    End Sub

    ''' <summary>
    ''' Adds a rate that the research asked for, and saves it with the others.
    ''' </summary>
    Public Sub AddNewRate(ByVal ccy As String, ByVal rate As Decimal)
        m_FXList.Item(ccy) = rate
        Rates.Rows.Add(ccy, rate.ToString)
        SaveFXRates()
    End Sub

    Public Sub SaveFXRates()
        Rates.WriteXml(RatesFile(), XmlWriteMode.WriteSchema)
    End Sub

    Private Function RatesFile() As String
        Return EbayCode.GetAppPath & "FXRates.xml"
    End Function
End Class
