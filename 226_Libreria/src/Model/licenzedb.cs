namespace Libreria.Model;

public partial class licenzedb
{
    /// <summary>
    /// Pairs a database name with bridator licence string; both properties are non-nullable strings, so
    /// neither is meant to be left null.
    /// </summary>
    public string NomeDatabase { get; set; }

    public string LicenzaUso { get; set; }
}
