/*
 * Describes one kind of warehouse document as a flat record of settings that other code reads; the
 * class itself holds no logic. The properties fall into groups: identity and numbering (Codice,
 * TipoNumerazione, NumeratoreAlternativo, Suffisso), paired Quantita/Valore strings for each stock
 * movement, nullable sw flags, accounting and transport references held as integer ids, excise
 * strings and print settings. It inherits from ZENRELORModel, but its own IsSelected never calls
 * OnPropertyChanged.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// A warehouse document type. Bridator settings drive numbering, how quantity and value affect each
    /// stock column, printing, and accounting postings.
    /// </summary>
    public class Documentimagazzino : ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoRichiesta { get; set; }
        public string TipoDocumento { get; set; }
        public string GiornaleMagazzino { get; set; }
        /// <summary>
        /// Numbering can also be given through CodiceNumeratoreAlternativo further down, which is a
        /// string, while this one is an int?. Code that chooses a numerator has to decide which of
        /// the two it reads.
        /// </summary>
        public int? NumeratoreAlternativo { get; set; }
        public string Suffisso { get; set; }
        public int? DocumentoCollegato { get; set; }
        /// <summary>
        /// From here the stock settings come in pairs, a Quantita string and a Valore string for
        /// each movement kind. Their allowed values are not defined in this class, so any string is
        /// accepted.
        /// </summary>
        public string InizialeQuantita { get; set; }
        public string InizialeValore { get; set; }
        public string CarichiQuantita { get; set; }
        public string CarichiValore { get; set; }
        public string ScarichiQuantita { get; set; }
        public string ScarichiValore { get; set; }
        public string RientriQuantita { get; set; }
        public string RientriValore { get; set; }
        public string ResiFornitoriQuantita { get; set; }
        public string ResiFornitoriValore { get; set; }
        public string ResiClientiQuantita { get; set; }
        public string ResiClientiValore { get; set; }
        public string CarichiInterniQuantita { get; set; }
        public string CarichiInterniValore { get; set; }
        public string ScarichiInterniQuantita { get; set; }
        public string ScarichiInterniValore { get; set; }
        public string CarichiPassaggiQuantita { get; set; }
        public string CarichiPassaggiValore { get; set; }
        public string ScarichiPassaggiQuantita { get; set; }
        public string ScarichiPassaggiValore { get; set; }
        /// <summary>
        /// The last four stock settings are not paired. EsistenzaQuantita, OrdiniFornitoreQuantita
        /// and ImpegniClientiQuantita have only a quantity, and CostoUltimoValore has only a value.
        /// </summary>
        public string EsistenzaQuantita { get; set; }
        public string OrdiniFornitoreQuantita { get; set; }
        public string ImpegniClientiQuantita { get; set; }
        public string CostoUltimoValore { get; set; }
        /// <summary>
        /// Every sw flag is bool?, so a reader must tell null apart from false, for example with ==
        /// true or ?? false; a plain if on the value does not compile.
        /// </summary>
        public bool? swResoVuoti { get; set; }
        public bool? swDocumentoRipetitivo { get; set; }
        public bool? swRichiestaCommessa { get; set; }
        public bool? swBloccoQtaNegativa { get; set; }
        public bool? swArticoloDuplicato { get; set; }
        public bool? swPrezzoIvato { get; set; }
        public bool? swPrezzoUnitarioObbligatorio { get; set; }
        public bool? swRichiestaStampaPrezzi { get; set; }
        public bool? swControlloStampaEffettuata { get; set; }
        public bool? swCalcoloColli { get; set; }
        public bool? swCalcoloProvvigioni { get; set; }
        /// <summary>
        /// OrdineCalcoloPrezzo, TipoNumerazione and the other setting strings below are free text
        /// at this level; no enum or check limits them.
        /// </summary>
        public string OrdineCalcoloPrezzo { get; set; }
        public int? IdLineaVenditaAcquisti { get; set; }
        public string TipoNumerazione { get; set; }
        public int? IdClienteFisso { get; set; }
        public bool? swRichiestaDatiAccompagnatori { get; set; }
        public string AspettoBeni { get; set; }
        public string TrasportoCura { get; set; }
        /// <summary>
        /// The two registration causali are int ids, while the matching DataRegistrazione fields
        /// are strings, not DateTime.
        /// </summary>
        public int? CausaleRegistrazioneDocumento { get; set; }
        public int? CausaleRegistrazioneIncassoPagamento { get; set; }
        public string DataRegistrazioneDocumento { get; set; }
        public string DataRegistrazioneIncassoPagamento { get; set; }
        /// <summary>
        /// The two bill-of-materials causali are separate nullable ids, one for unloading and one
        /// for loading, and either may be set without the other.
        /// </summary>
        public int? IdCausaleScaricoDistintaBase { get; set; }
        public int? IdCausaleCaricoDistintaBase { get; set; }
        /// <summary>
        /// The six Accise settings are independent strings; none is required.
        /// </summary>
        public string AcciseRegistro { get; set; }
        public string AcciseTipoDocumento { get; set; }
        public string AcciseTipoMovimento { get; set; }
        public string AcciseCausale { get; set; }
        public string AcciseTipoRichiesta { get; set; }
        public string AcciseStoccaggio { get; set; }
        public bool? swInputCodiceBarre { get; set; }
        public bool? swEvasioneTuttiClientiFornitori { get; set; }
        public int? IdCausaleTrasporto { get; set; }
        public string TipoDocumentoStampa { get; set; }
        /// <summary>
        /// NumeroCopie is Int16? while the other counts here are int?, so assigning it from an int
        /// needs a cast.
        /// </summary>
        public Int16? NumeroCopie { get; set; }
        public int? NumeroRigheStampa { get; set; }
        public string TipoIntestazioneDocumento { get; set; }
        public bool? swContabilizzazioneCorrispettivi { get; set; }
        public string ControlloFido { get; set; }
        public string PropostaTipoRigo { get; set; }
        public string GestioneLotti { get; set; }
        public string ModelloBuono { get; set; }
        public int? SezionaleStampaBuono { get; set; }
        /// <summary>
        /// FETipoDocumento is kept as a plain string beside the print and numbering settings.
        /// </summary>
        public string FETipoDocumento { get; set; }
        public int? NumeroCopieComodato { get; set; }
        public int? NumeroRigheComodato { get; set; }
        public bool? swRettificaVuoti { get; set; }
        public string StatisticheMensili { get; set; }
        public string FocusModifica { get; set; }
        public bool? swDescrizioneAggiuntivaStessoRigo { get; set; }
        public bool? swStampaPrezziIvati { get; set; }
        public bool? swPasswordCancellazione { get; set; }
        public string CausaleSian { get; set; }
        public bool? swUCSian { get; set; }
        public bool? swProtocolloIVA { get; set; }
        public bool? swSchedaHaccpDataInizio { get; set; }
        public bool? swArt73 { get; set; }
        public bool? swNoStampaDescrizioneAggiuntiva { get; set; }
        public bool? swNumerazioneGiornaliera { get; set; }
        public bool? swStampaQuantitaLotti { get; set; }
        public int? IdRegistratoreCassa { get; set; }
        public bool? swStampaDatiFE { get; set; }
        public bool? swStampaPrezziSi { get; set; }
        public bool? swStampaBarcode { get; set; }
        public bool? swScaricoLottiAutomatico { get; set; }
        public bool? swCalcoloSpeseFattura { get; set; }
        /// <summary>
        /// This string numerator code sits alongside the int? NumeratoreAlternativo declared near
        /// the top.
        /// </summary>
        public string CodiceNumeratoreAlternativo { get; set; }
        /// <summary>
        /// This is a plain auto-property, unlike IsSelected in Deposito. Setting it in code raises
        /// no PropertyChanged on its own.
        /// </summary>
        public bool IsSelected { get; set; }
    }
}
