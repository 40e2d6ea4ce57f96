/*
 * Plain data row for a site, with its owning company id; the view model loads these as site filter
 * choices.
 */
using Libreria;

namespace SchedaArticolo.Model
{
    public class Aziendecantieri
    {
        public int Id { get; set; }

        public short IdAzienda { get; set; }

        public string Descrizione { get; set; }
    }
}
