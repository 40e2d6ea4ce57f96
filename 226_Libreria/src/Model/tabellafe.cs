/*
 * Record of one electronic-invoice file for a company, optionally tied to a firm and a registry
 * counterpart. It tracks the file name, document number and date, SDI code, and the send,
 * delivery, intermediary and receipt timestamps and flags. Provenienza and IdProvenienza identify
 * the source record, while IdPrimanota and IdMovimentoMagazzino are optional direct links. The
 * constructor starts the receipts list empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tabellafe
    {
        public int Id { get; set; }
        /// <summary>
        /// IdStudio is nullable, so a row can exist without a firm, while IdAzienda below is a
        /// required short matching aziende.
        /// </summary>
        public int? IdStudio { get; set; }
        public int Esercizio { get; set; }
        public string Provenienza { get; set; }
        public int IdProvenienza { get; set; }
        public string Utente { get; set; }
        public string NomeFile { get; set; }
        public DateTime? DataOraInvio { get; set; }
        /// <summary>
        /// swInvio and swConsegna are plain bools that default to false, unlike the nullable sw
        /// flags further down.
        /// </summary>
        public bool swInvio { get; set; }
        public bool swConsegna { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public int? IdAnagrafica { get; set; }
        public string? DocumentGuid { get; set; }
        public short IdAzienda { get; set; }
        public string? RiferimentoAmministrazione { get; set; }
        public string Descrizione { get; set; }
        public string CodiceSDI { get; set; }
        public bool? swImportato { get; set; }
        public bool? swIntermediario { get; set; }
        /// <summary>
        /// DataOraCreazione is required, while the send, intermediary and receipt times are
        /// nullable and stay null until those steps happen.
        /// </summary>
        public DateTime DataOraCreazione { get; set; }
        public DateTime? DataOraIntermediario { get; set; }
        public bool? swStampato { get; set; }
        public DateTime? DataOraRicezione { get; set; }
        public string StatoConsegna { get; set; }
        public int? IdPrimanota { get; set; }
        public string TipoDocumento { get; set; }
        public bool? swAllegato { get; set; }
        public string TipoDocumentoFE { get; set; }
        public int? IdMovimentoMagazzino { get; set; }

        public virtual studio studio { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual aziende aziende { get; set; }

        public virtual List<tabellafericevute> tabellafericevute { get; set; }

        public tabellafe()
        {
            tabellafericevute = new List<tabellafericevute>();
        }
    }
}
