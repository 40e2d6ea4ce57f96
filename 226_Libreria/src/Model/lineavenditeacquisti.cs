namespace Libreria.Model;

public partial class lineavenditeacquisti
{
    /// <summary>
    /// Sales/purchase line configuration that maps each kind of document amount to bridator own VAT code
    /// and ledger card.
    /// </summary>
    public int Id { get; set; }

    public string Descrizione { get; set; }

    public string TipoLinea { get; set; }

    /// <summary>
    /// String key into codiciiva, matching the string type of the VAT code rather than an integer
    /// id.
    /// </summary>
    public string IdIvaArt15 { get; set; }

    public string IdIvaArrotondamenti { get; set; }

    /// <summary>
    /// Each sc* column is an optional ledger card id. A null one leaves bridator navigation below unset,
    /// so posting code must handle a missing card.
    /// </summary>
    public int? scIdArrotondamenti { get; set; }

    public int? scIdMerci { get; set; }

    public int? scIdOmaggio { get; set; }

    public int? scIdSconti { get; set; }

    public int? scIdCassa { get; set; }

    public int? scIdSpeseImponibili { get; set; }

    public int? scIdSpeseIncasso { get; set; }

    public int? scIdSpeseEsenti { get; set; }

    public int? scIdSpeseTrasporto { get; set; }

    public int? scIdSpeseImballo { get; set; }

    /// <summary>
    /// Navigation suffixes name the foreign key column, since two VAT codes and ten ledger cards
    /// point at the same tables.
    /// </summary>
    public virtual codiciiva? codiciiva_IdIvaArt15 { get; set; }

    public virtual codiciiva? codiciiva_IdIvaArrotondamenti { get; set; }

    public virtual schedecontabili? schedecontabili_scIdArrotondamenti { get; set; }

    public virtual schedecontabili? schedecontabili_scIdMerci { get; set; }

    public virtual schedecontabili? schedecontabili_scIdOmaggio { get; set; }

    public virtual schedecontabili? schedecontabili_scIdSconti { get; set; }

    public virtual schedecontabili? schedecontabili_scIdCassa { get; set; }

    public virtual schedecontabili? schedecontabili_scIdSpeseImponibili { get; set; }

    public virtual schedecontabili? schedecontabili_scIdSpeseIncasso { get; set; }

    public virtual schedecontabili? schedecontabili_scIdSpeseEsenti { get; set; }

    public virtual schedecontabili? schedecontabili_scIdSpeseTrasporto { get; set; }

    public virtual schedecontabili? schedecontabili_scIdSpeseImballo { get; set; }

    public virtual List<documentimagazzino>? documentimagazzino {get;set;} = new List<documentimagazzino>();
}
