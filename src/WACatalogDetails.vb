''' <summary>
''' Holds the catalog's header text together with its sections, and Catalog stays Nothing until a
''' list is assigned.
''' </summary>
Public Class WACatalogDetails
    ' The title and description of the catalog
    Public Property CatalogTitle As String
    Public Property CatalogSubTitle As String
    Public Property CatalogMenuButton As String

    Public Property CatalogDescription As String
    ' A list to store catalog items
    Public Property Catalog As List(Of WAcatalog)

End Class
