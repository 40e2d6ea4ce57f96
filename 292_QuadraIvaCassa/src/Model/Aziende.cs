using System;

namespace QuadraIvaCassa.Model
{
    /// <summary>
    /// Company record for the current firm; RagionprineVane is filled from the linked Anagrafica,
    /// not read from the company row.
    /// </summary>
    public class Aziende
    {
        public Int16 Id { get; set; }

        public Int32 IdAnagrafica { get; set; }
        
        public Int16 Codice { get; set; }
        
        public String RagionprineVane { get; set; }

        public Int32? EsercizioCorrente { get; set; }

        public Int32? StrutturaBilancio { get; set; }

        public GestioneAnagrafica.Model.Anagrafica Anagrafica { get; set; }
        

    }
}
