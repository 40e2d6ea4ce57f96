/*
 * Flat record of company details: legal form, start date, address, legal representative, INPS
 * number, registered office, sector, ATECO code, headcount, contract and a hiring answer. It
 * derives from ZENRELORModel, but every member is an auto-property, so no setter calls
 * OnPropertyChanged.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;

namespace AutorizzazioniCIG.Model
{
    public class Covid19 : ZENRELORModel
    {
        public string NaturaGiuridica { get; set;}
        /// <summary>
        /// DataInizioAttivita is nullable and can be left unknown. NumeroAddetti is an int that
        /// reads 0 when unset.
        /// </summary>
        public DateTime? DataInizioAttivita { get; set; }
        public string Provincia { get; set;}
        public string Comune { get; set;}
        public string Indirizzo { get; set;}
        public string CognomeRappresentante { get; set;}
        public string NomeRappresentante { get; set;}
        public string CodiceFiscaleRappresentante { get; set;}
        public string ProvinciaRappresentante { get; set;}
        public string ComuneRappresentante { get; set;}
        public string IndirizzoRappresentante { get; set;}
        public string MatricolaINPS { get; set;}
        public string ProvinciaSede { get; set;}
        public string ComuneSede { get; set;}
        public string IndirizzoSede { get; set;}
        public string TelefonoSede { get; set; }
        public string SettoreAttivita { get; set;}
        public string CodiceAteco { get; set;}
        public int NumeroAddetti { get; set;}
        public string DescrizioneContratto { get; set;}
        /// <summary>
        /// Stored as a free string, not a bool, so whatever yes/no form it holds is left to
        /// callers.
        /// </summary>
        public string AssunzioniTreMesiSINO { get; set;}
    }
}
