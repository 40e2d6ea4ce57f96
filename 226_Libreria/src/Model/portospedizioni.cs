/*
 * Code-and-description row used both as a porto type and as a shipping type. clifor and
 * movimentimagazzino each reference it twice, through IdTipoPorto and IdTipoSpedizione, so the
 * class keeps one collection per role.
 */
using Libreria.Model;

namespace Libreria.Model;

public class portospedizioni
{
    public portospedizioni()
    {
        clifor_IdTipoPorto = new List<clifor>();
        clifor_IdTipoSpedizione = new List<clifor>();
        movimentimagazzino_IdTipoPorto = new List<movimentimagazzino>();
        movimentimagazzino_IdTipoSpedizione = new List<movimentimagazzino>();
    }

    public int Id { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public virtual List<clifor> clifor_IdTipoPorto { get; set; }

    public virtual List<clifor> clifor_IdTipoSpedizione { get; set; }

    public virtual List<movimentimagazzino> movimentimagazzino_IdTipoPorto { get; set; }

    public virtual List<movimentimagazzino> movimentimagazzino_IdTipoSpedizione { get; set; }
}
