/*
 * Holds one record of accounting options as private nullable fields, each exposed through a
 * property whose setter stores the value unchanged and then calls the inherited OnPropertyChanged
 * with the property's own name. String properties carry length attributes, and the decimal and
 * integer values carry digit-count attributes, but no code here applies those limits. Validation
 * goes through IDataErrorInfo: on every call the indexer recomputes the record-wide IsValid flag
 * and returns a message only for the column it was asked about. Only Id and TipoInterrogazionePN
 * are required; every other value may stay null.
 */
using System.ComponentModel;
using Microsoft.EntityFrameworkCore;
using Libreria;

namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Takes OnPropertyChanged and IsValid from ZENRELORModel and implements IDataErrorInfo, so
    /// per-property errors are read through the string indexer at the end of the class.
    /// </summary>
    public class Dgcontabilita:ZENRELORModel, IDataErrorInfo
    {
        #region Campi
        /// <summary>
        /// Backing fields hold the raw values. id is the only non-nullable one, so it starts at 0,
        /// and 0 fails validation until a real value is assigned.
        /// </summary>
        private int id;
        private string? tipointerrogazionepn;
        /// <summary>
        /// The sw-prefixed bool? fields have three states. Null means never set and stays distinct
        /// from false, because nothing in this class maps null to a default.
        /// </summary>
        private bool? swivaindeducibilecosto;
        private string? campofocuspn;
        private bool? swcontibloccati;
        private string? tipototaliregistriiva;
        private bool? swriepilogosezionali;
        /// <summary>
        /// Nothing in this class rounds or range-checks the decimal fields; their digit limits
        /// appear only as attributes on the properties.
        /// </summary>
        private decimal? interessiliquidazionetrimestrale;
        private decimal? importominimoversamentoiva;
        private int? esercizioprimanota;
        private string? dataregistrazioneproposta;
        private string? quadraturaregistrazionesbilanciata;
        private string? eserciziodataregistrazione;
        private decimal? percentualeaccontoiva;
        private decimal? importominimoaccontoiva;
        private string? tipocalcolorateirisconti;
        private bool? swrateiriscontocumulativa;
        /// <summary>
        /// These int? fields hold bare numbers. Nothing here looks up or checks them against
        /// another record, so any value or null is accepted.
        /// </summary>
        private int? cespiticausaleordinario;
        private int? cespiticausaleanticipato;
        private int? cespiticontoordinario;
        private int? cespiticontoanticipato;
        private int? cespiticontonondedicibile;
        private string? cespitiarrotondamentoquote;
        private string? cespitiquotealienato;
        private bool? cespitiswbeniammortizzati;
        private bool? cespitiswquoteinizioattivita;
        private int? cespiticontoinsussistenzapassiva;
        private string? paginaliquidazioneiva;
        private string? tipobloccoprotocolliiva;
        private bool? swsommacontisegnodiverso;
        private bool? swdescrizioneaggiuntivarigo;
        private bool? swnonproporreclifor;
        private bool? swcontrolliclifor;
        private bool? swsaltacampinonobbligatori;

        #endregion Campi

        #region Proprietà
        

        /// <summary>
        /// Required: the indexer reports 0 as missing. The setter does not compare the old and new
        /// values, so assigning the same Id again still calls OnPropertyChanged. Every other setter
        /// in the class works the same way.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // nameof yields exactly "Id", the same string the indexer compares columnName
                // against, so a rename keeps notification and validation in step.
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Required: null or "" fails the indexer check, but a string of spaces such as " " passes
        /// because only IsNullOrEmpty is used. The length attribute is not enforced by the setter
        /// or by the indexer.
        /// </summary>
        [LunghezzaMax(2)]
        public string? TipoInterrogazionePN
        {
            get { return tipointerrogazionepn; }
            set
            {
                tipointerrogazionepn = value;
                OnPropertyChanged(nameof(TipoInterrogazionePN));
            }
        }

        
        /// <summary>
        /// An optional switch: it is not part of validation, so null, false and true are all
        /// accepted.
        /// </summary>
        public bool? swIvaindeducibileCosto
        {
            get { return swivaindeducibilecosto; }
            set
            {
                swivaindeducibilecosto = value;
                OnPropertyChanged(nameof(swIvaindeducibileCosto));
            }
        }

        [LunghezzaMax(2)]
        public string? CampoFocusPN
        {
            get { return campofocuspn; }
            set
            {
                campofocuspn = value;
                OnPropertyChanged(nameof(CampoFocusPN));
            }
        }

        
        public bool? swContiBloccati
        {
            get { return swcontibloccati; }
            set
            {
                swcontibloccati = value;
                OnPropertyChanged(nameof(swContiBloccati));
            }
        }

        [LunghezzaMax(1)]
        public string? TipoTotaliRegistriIva
        {
            get { return tipototaliregistriiva; }
            set
            {
                tipototaliregistriiva = value;
                OnPropertyChanged(nameof(TipoTotaliRegistriIva));
            }
        }

        
        public bool? swRiepilogoSezionali
        {
            get { return swriepilogosezionali; }
            set
            {
                swriepilogosezionali = value;
                OnPropertyChanged(nameof(swRiepilogoSezionali));
            }
        }

        /// <summary>
        /// The setter keeps any decimal exactly as given, for example 123.456, since neither the
        /// setter nor the indexer applies the digit attributes.
        /// </summary>
        [CifreIntere(1)]
        [CifreDecimali(2)]
        public decimal? InteressiLiquidazioneTrimestrale
        {
            get { return interessiliquidazionetrimestrale; }
            set
            {
                interessiliquidazionetrimestrale = value;
                OnPropertyChanged(nameof(InteressiLiquidazioneTrimestrale));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? ImportoMinimoVersamentoIva
        {
            get { return importominimoversamentoiva; }
            set
            {
                importominimoversamentoiva = value;
                OnPropertyChanged(nameof(ImportoMinimoVersamentoIva));
            }
        }

        /// <summary>
        /// Accepts any int or null, for example 12345, because the digit attribute is not checked
        /// in this class.
        /// </summary>
        [CifreIntere(4)]
        public int? EsercizioPrimaNota
        {
            get { return esercizioprimanota; }
            set
            {
                esercizioprimanota = value;
                OnPropertyChanged(nameof(EsercizioPrimaNota));
            }
        }

        [LunghezzaMax(1)]
        public string? DataRegistrazioneProposta
        {
            get { return dataregistrazioneproposta; }
            set
            {
                dataregistrazioneproposta = value;
                OnPropertyChanged(nameof(DataRegistrazioneProposta));
            }
        }

        [LunghezzaMax(1)]
        public string? QuadraturaRegistrazioneSbilanciata
        {
            get { return quadraturaregistrazionesbilanciata; }
            set
            {
                quadraturaregistrazionesbilanciata = value;
                OnPropertyChanged(nameof(QuadraturaRegistrazioneSbilanciata));
            }
        }

        [LunghezzaMax(1)]
        public string? EsercizioDataRegistrazione
        {
            get { return eserciziodataregistrazione; }
            set
            {
                eserciziodataregistrazione = value;
                OnPropertyChanged(nameof(EsercizioDataRegistrazione));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeAccontoIva
        {
            get { return percentualeaccontoiva; }
            set
            {
                percentualeaccontoiva = value;
                OnPropertyChanged(nameof(PercentualeAccontoIva));
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? ImportoMinimoAccontoIva
        {
            get { return importominimoaccontoiva; }
            set
            {
                importominimoaccontoiva = value;
                OnPropertyChanged(nameof(ImportoMinimoAccontoIva));
            }
        }

        [LunghezzaMax(1)]
        public string? TipoCalcoloRateiRisconti
        {
            get { return tipocalcolorateirisconti; }
            set
            {
                tipocalcolorateirisconti = value;
                OnPropertyChanged(nameof(TipoCalcoloRateiRisconti));
            }
        }

        
        public bool? swRateiRiscontoCumulativa
        {
            get { return swrateiriscontocumulativa; }
            set
            {
                swrateiriscontocumulativa = value;
                OnPropertyChanged(nameof(swRateiRiscontoCumulativa));
            }
        }

        
        /// <summary>
        /// Optional and unvalidated; a value of 0 here passes, unlike Id.
        /// </summary>
        public int? CespitiCausaleOrdinario
        {
            get { return cespiticausaleordinario; }
            set
            {
                cespiticausaleordinario = value;
                OnPropertyChanged(nameof(CespitiCausaleOrdinario));
            }
        }

        
        public int? CespitiCausaleAnticipato
        {
            get { return cespiticausaleanticipato; }
            set
            {
                cespiticausaleanticipato = value;
                OnPropertyChanged(nameof(CespitiCausaleAnticipato));
            }
        }

        
        public int? CespitiContoOrdinario
        {
            get { return cespiticontoordinario; }
            set
            {
                cespiticontoordinario = value;
                OnPropertyChanged(nameof(CespitiContoOrdinario));
            }
        }

        
        public int? CespitiContoAnticipato
        {
            get { return cespiticontoanticipato; }
            set
            {
                cespiticontoanticipato = value;
                OnPropertyChanged(nameof(CespitiContoAnticipato));
            }
        }

        
        public int? CespitiContoNonDedicibile
        {
            get { return cespiticontonondedicibile; }
            set
            {
                cespiticontonondedicibile = value;
                OnPropertyChanged(nameof(CespitiContoNonDedicibile));
            }
        }

        [LunghezzaMax(1)]
        public string? CespitiArrotondamentoQuote
        {
            get { return cespitiarrotondamentoquote; }
            set
            {
                cespitiarrotondamentoquote = value;
                OnPropertyChanged(nameof(CespitiArrotondamentoQuote));
            }
        }

        [LunghezzaMax(1)]
        public string? CespitiQuoteAlienato
        {
            get { return cespitiquotealienato; }
            set
            {
                cespitiquotealienato = value;
                OnPropertyChanged(nameof(CespitiQuoteAlienato));
            }
        }

        
        public bool? CespitiswBeniAmmortizzati
        {
            get { return cespitiswbeniammortizzati; }
            set
            {
                cespitiswbeniammortizzati = value;
                OnPropertyChanged(nameof(CespitiswBeniAmmortizzati));
            }
        }

        
        public bool? CespitiswQuoteInizioAttivita
        {
            get { return cespitiswquoteinizioattivita; }
            set
            {
                cespitiswquoteinizioattivita = value;
                OnPropertyChanged(nameof(CespitiswQuoteInizioAttivita));
            }
        }

        
        public int? CespitiContoInsussistenzaPassiva
        {
            get { return cespiticontoinsussistenzapassiva; }
            set
            {
                cespiticontoinsussistenzapassiva = value;
                OnPropertyChanged(nameof(CespitiContoInsussistenzaPassiva));
            }
        }

        [LunghezzaMax(1)]
        public string? PaginaLiquidazioneIVA
        {
            get { return paginaliquidazioneiva; }
            set
            {
                paginaliquidazioneiva = value;
                OnPropertyChanged(nameof(PaginaLiquidazioneIVA));
            }
        }

        
        /// <summary>
        /// Unlike the other string properties, this one carries no length attribute, so nothing in
        /// the class bounds its length.
        /// </summary>
        public string? TipoBloccoProtocolliIVA
        {
            get { return tipobloccoprotocolliiva; }
            set
            {
                tipobloccoprotocolliiva = value;
                OnPropertyChanged(nameof(TipoBloccoProtocolliIVA));
            }
        }

        
        public bool? swSommaContiSegnoDiverso
        {
            get { return swsommacontisegnodiverso; }
            set
            {
                swsommacontisegnodiverso = value;
                OnPropertyChanged(nameof(swSommaContiSegnoDiverso));
            }
        }

        
        public bool? swDescrizioneAggiuntivaRigo
        {
            get { return swdescrizioneaggiuntivarigo; }
            set
            {
                swdescrizioneaggiuntivarigo = value;
                OnPropertyChanged(nameof(swDescrizioneAggiuntivaRigo));
            }
        }

        
        public bool? swNonProporreClifor
        {
            get { return swnonproporreclifor; }
            set
            {
                swnonproporreclifor = value;
                OnPropertyChanged(nameof(swNonProporreClifor));
            }
        }

        
        public bool? swControlliClifor
        {
            get { return swcontrolliclifor; }
            set
            {
                swcontrolliclifor = value;
                OnPropertyChanged(nameof(swControlliClifor));
            }
        }

        
        /// <summary>
        /// The last of the switches. Like the others it is outside validation, so leaving it null
        /// does not clear IsValid.
        /// </summary>
        public bool? swSaltaCampiNonObbligatori
        {
            get { return swsaltacampinonobbligatori; }
            set
            {
                swsaltacampinonobbligatori = value;
                OnPropertyChanged(nameof(swSaltaCampiNonObbligatori));
            }
        }

        #endregion Proprietà

        #region Proprietà di validazione
        /// <summary>
        /// Always returns null, so no record-level message is ever reported; field messages come
        /// only from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Runs every rule on each call, whatever columnName is. Each failing rule clears IsValid,
        /// but only the rule whose name matches columnName sets the returned message. For example,
        /// with Id = 5 and TipoInterrogazionePN = "", asking for "Id" returns null yet leaves
        /// IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so the flag reflects only the current values. Any failing rule below
                // turns it false, so after any call IsValid describes the whole record, not just
                // the column asked about.
                IsValid = true;
                string NonVuoto = "Campo obbligatorio";

                // Null is the IDataErrorInfo signal for no error on the requested column.
                string result = null;
                if (Id == 0)
                {
                    IsValid = false;
                    // The literal names must match the property names exactly, case included. An
                    // unknown name gets null while IsValid is still computed.
                    if (columnName == "Id")
                        result = NonVuoto;
                }

                if (string.IsNullOrEmpty(TipoInterrogazionePN))
                {
                    IsValid = false;
                    if (columnName == "TipoInterrogazionePN")
                        result = NonVuoto;
                }

                // Each rule tests a different column name, so at most one message can be set for a
                // given call.
                return result;
            }
        }
        #endregion
    }

}
