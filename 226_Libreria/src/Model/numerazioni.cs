/*
 * Numbering row identified by Tipo and Chiave, holding an int Valore with an optional Prefisso,
 * NumeroCifre, Suffisso and NumeroAlternativo.
 */
namespace Libreria.Model;

public class numerazioni
{
    public int Id { get; set; }

    public string Tipo { get; set; }

    public string Chiave { get; set; }

    public int Valore { get; set; }

    public string Prefisso { get; set; }

    public byte? NumeroCifre { get; set; }

    public string Suffisso { get; set; }

    public short? NumeroAlternativo { get; set; }
}
