/*
 * Holds one row of values as settable properties with no logic of its own, inheriting from
 * Libreria.ZENRELORModel; callers create it empty and fill it through the setters.
 */
using System;

namespace GiustificativiAssenze.Model
{
    public class GiustificativiAssenzeStampa : Libreria.ZENRELORModel
    {
        public Int32 IdDipendente { get; set; }
        public String RagionprineVane { get; set; }
        public String Dipendente { get; set; }
        public Int32 ProgressivoAssunzione { get; set; }
        /// <summary>
        /// The only nullable Int32 here, so it alone can hold no value; the other properties keep
        /// their type defaults until set.
        /// </summary>
        public Int32? IdCentroCosto { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public Int32 IdPresenzeCodice { get; set; }
        public String DescrizioneCodicePresenza { get; set; }
        public Int32 Giorni { get; set; }
        public string Tipo { get; set; }
        public String Intestazione1 { get; set; }

        public GiustificativiAssenzeStampa()
        {
        }
    }
}
