/*
 * Holds a company's master record: Codice, RagionprineVane, tax codes, address and ISTAT fields,
 * representative data, sede data, MatricolaINPS, sector, contract and staff figures, and its
 * Aziendeenti registrations.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Libreria;

#nullable disable

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Company record. Unlike the other models, these are plain auto-properties, so changes raise
    /// no notification even though the class derives from ZENRELORModel.
    /// </summary>
    public class Aziende : ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// Codice is short, so it holds values from -32768 to 32767.
        /// </summary>
        public short Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public int? IdStudio { get; set; }
        public string CAP { get; set; }
        public string ISTAT { get; set; }
        /// <summary>
        /// Typed as IEnumerable&lt;Aziendeenti&gt;, so it has no Add or Remove of its own. Its
        /// Aziendeenti items raise their own notifications, but replacing this sequence raises
        /// none.
        /// </summary>
        public IEnumerable<Aziendeenti> AziendeEnti { get; set; }
        public int NaturaGiuridica { get; set; }
        /// <summary>
        /// dataInizioAttivita is non-nullable and reads as DateTime.MinValue when never set;
        /// NumeroAddetti likewise reads 0.
        /// </summary>
        public DateTime dataInizioAttivita { get; set; }
        public string Provincia { get; set; }
        public string Comune { get; set; }
        public string Indirizzo { get; set; }
        public string Cognomerappresentante { get; set; }
        public string NomeRappresentante { get; set; }
        public string CodiceFiscaleRappresentante { get; set; }
        public string ProvinciaRappresentante { get; set; }
        public string ComuneRappresentante { get; set; }
        public string IndirizzoRappresentante { get; set; }
        public string MatricolaINPS { get; set; }
        public string ProvinciaSede { get; set; }
        public string ComuneSede { get; set; }
        public string IndirizzoSede { get; set; }
        public string TelefonoSede { get; set; }
        public string SettoreAttivita { get; set; }
        public string CodiceAteco { get; set; }
        public int NumeroAddetti { get; set; }
        public string DescrizioneContratto { get; set; }
        /// <summary>
        /// AssunzioniTreMesiSINO is a string rather than a bool, so any text is accepted as given.
        /// </summary>
        public string AssunzioniTreMesiSINO { get; set; }
    }
}
