''' <summary>
''' Record of public Single fields, one per named category from Undian to Pp23, with no behaviour of
''' its own; Utility exposes one instance through the module-wide TARIF42 property.
''' </summary>
Class Tarif
    Public Undian As Single
    Public BungaDeposito As Single
    Public SahamPendiri As Single
    Public SahamBukanPendiri As Single
    Public SewaTanah As Single
    Public JaskonPelaksanaKecil As Single
    Public JaskonPelaksanaNonKualifikasi As Single
    Public JaskonPelaksanaLainnya As Single
    Public JaskonPerencana As Single
    Public JaskonPerencanaNonKualifikasi As Single
    Public BungaDiskonto As Single
    Public Koperasi As Single
    Public Derivatif As Single
    Public Deviden As Single
    Public Pp23 As Single
    Public SewakhususCovid
End Class
