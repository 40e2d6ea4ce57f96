/*
 * Plain lookup row for a language: two code strings and a description in four fields, with no
 * relations.
 */
namespace Libreria.Model;

public partial class lingue
{
    public int Id { get; set; }

    public string CodiceISO1 { get; set; }

    public string CodiceISO2 { get; set; }

    public string Descrizione { get; set; }

    public string DescrizioneInglese { get; set; }

    public string DescrizioneFrancese { get; set; }

    public string DescrizioneTedesco { get; set; }
}
