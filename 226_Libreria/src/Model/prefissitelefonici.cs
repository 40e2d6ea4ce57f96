/*
 * Phone prefix split into country and area parts, with a description and a type. The cost rules
 * using it are reached through pianitelefoniciprefissi join rows.
 */
using Libreria.Model;

namespace Libreria.Model;

public class prefissitelefonici
{
    public prefissitelefonici()
    {
        pianitelefoniciprefissi = new List<pianitelefoniciprefissi>();
    }

    public int Id { get; set; }

    public string PrefissoNazione { get; set; }

    public string PrefissoArea { get; set; }

    public string Descrizione { get; set; }

    public string Tipo { get; set; }

    public virtual List<pianitelefoniciprefissi> pianitelefoniciprefissi { get; set; }
}
