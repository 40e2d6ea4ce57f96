/*
 * Describes one numbering type keyed by a string Codice. Its seven nullable Richiesta flags mark
 * which parts a number of this type asks for, and null is a third state apart from false. The
 * three ModuloAttivo values are nullable bytes.
 */
using System;

namespace Libreria.Model
{
    public class tipinumerazioni
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public Nullable<bool> RichiestaAzienda { get; set; }
        public Nullable<bool> RichiestaAttivita { get; set; }
        public Nullable<bool> RichiestaAnno { get; set; }
        public Nullable<bool> RichiestaCodiceAlf { get; set; }
        public Nullable<bool> RichiestaCodiceNum { get; set; }
        public Nullable<bool> RichiestaSezionale { get; set; }
        public Nullable<bool> RichiestaNumeroAlternativo { get; set; }
        public Nullable<byte> ModuloAttivo01 { get; set; }
        public Nullable<byte> ModuloAttivo02 { get; set; }
        public Nullable<byte> ModuloAttivo03 { get; set; }
    }
}
