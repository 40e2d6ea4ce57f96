/*
 * Holds an activity sector with a short Id, a text code, a description and a nullable
 * swPredefinito flag. Raccordoredditi.IdSettoreAttivita uses the same short type as Id.
 */
using Libreria;
using System.Xml.Serialization;

namespace DichiarazioneRedditi.Model
{
    public class Settoriattivita : ZENRELORModel
    {
        // Identificatore
        public short Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        public bool? swPredefinito { get; set; }
    }
}
