/*
 * Plain data model for one company activity: identifier, byte code, description and optional start
 * and end dates, built on ZENRELORModel.
 */
using Libreria;
using System;

namespace EffettiInsoluti.Model
{
    public class Aziendeattivita : ZENRELORModel
    {
        #region Properties
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }

        #endregion
    }

}
