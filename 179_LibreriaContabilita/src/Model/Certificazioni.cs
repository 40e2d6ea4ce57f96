/*
 * Models a withholding-tax certificate record in which input amounts, once set, drive a full
 * recalculation of the derived money fields: gross amount, withholding base and withholding, up to
 * two fund contributions, taxable amount, VAT, total and net payable. Each setter of an amount or
 * rate that feeds those results stores the new value, calls ClcTotaliCertificazione, and then
 * raises its own change notification, so bound views see inputs and derived properties update
 * together. The recalculation reads only current property values plus the VAT code record looked
 * up through ArchiviProvider. It writes the derived values through their own setters, which raise
 * notifications too. Validation goes through IDataErrorInfo, where the indexer checks the required
 * identifying fields and updates IsValid for the whole record.
 */
using LibreriaContabilita.DataAccess;
using Libreria;
using System;
using System.ComponentModel;

namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Combines bindable properties with the calculation and validation. The derived values are
    /// non-nullable Decimal and stay at zero until the first recalculation runs.
    /// </summary>
    public class Certificazioni:ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private Int16 idazienda;
        private int esercizio;
        private string? tiposoggetto;
        private int idclifor;
        private DateTime datadocumento;
        private string? numerodocumento;
        private string? tributo;
        private string? causale;
        private Decimal? onorario;
        private Decimal? altrespese;
        private Decimal? baseimponibile;
        private Decimal? percentualeritenutaacconto;
        private Decimal? nonsoggettoritenuta;
        private Decimal? percentualecontributocassa;
        private Decimal? regimeconvenzionale;
        private string? codiceiva;
        private string? codiceivaspeseanticipate;
        private Decimal? speseanticipate;
        private Decimal? percentualeenasarco;
        private Decimal? rimborsi;
        private DateTime? dataversamento;
        private Decimal? importoversato;
        private Decimal? importosospeso;
        private Decimal? interessi;
        private int? idprimanota;
        private Decimal? baseimponibileenasarco;
        private Decimal? enasarco;
        private Decimal? baseimponibilecassa;
        private int? esercizioenasarco;
        private bool? swnocalcoloenasarco;
        private Decimal? contributoenpammensile;
        private Decimal? contributoenpamconguaglio;
        private Decimal? percentualecontributocassa02;
        private Decimal? baseimponibilecassa02;
        private string? ragionprinevane;
        /// <summary>
        /// The fields from here to nettopagare hold derived results. ClcTotaliCertificazione
        /// overwrites all of them on every run, except the two importocontributocassa fields.
        /// </summary>
        private Decimal corrispettivolordo;
        private Decimal imponibileritenuta;
        private Decimal ritenutaacconto;
        private Decimal contributocassa;
        private Decimal contributocassa02;
        private Decimal importocontributocassa;
        private Decimal importocontributocassa02;
        private Decimal imponibile;
        private Decimal imposta;
        private Decimal totale;
        private Decimal nettopagare;
        private bool swtributoutilizzato;
        private string? tipocassaprevidenza;
        private string? tipocassaprevidenza02;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public Int16 IdAzienda
        {
            get => idazienda;
            set
            {
                idazienda = value;
                OnPropertyChanged(nameof(IdAzienda));
            }
        }
        [CifreIntere(4)]
        public int Esercizio
        {
            get => esercizio;
            set
            {
                esercizio = value;
                OnPropertyChanged(nameof(Esercizio));
            }
        }
        [LunghezzaMax(1)]
        public string? TipoSoggetto
        {
            get => tiposoggetto;
            set
            {
                tiposoggetto = value;
                OnPropertyChanged(nameof(TipoSoggetto));
            }
        }
        public int IdClifor
        {
            get => idclifor;
            set
            {
                idclifor = value;
                OnPropertyChanged(nameof(IdClifor));
            }
        }
        public DateTime DataDocumento
        {
            get => datadocumento;
            set
            {
                datadocumento = value;
                OnPropertyChanged(nameof(DataDocumento));
            }
        }
        [LunghezzaMax(10)]
        public string? NumeroDocumento
        {
            get => numerodocumento;
            set
            {
                numerodocumento = value;
                OnPropertyChanged(nameof(NumeroDocumento));
            }
        }
        [LunghezzaMax(4)]
        public string? Tributo
        {
            get => tributo;
            set
            {
                tributo = value;
                OnPropertyChanged(nameof(Tributo));
            }
        }
        [LunghezzaMax(2)]
        public string? Causale
        {
            get => causale;
            set
            {
                causale = value;
                OnPropertyChanged(nameof(Causale));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? Onorario
        {
            get => onorario;
            set
            {
                onorario = value;
                // The field is stored before recalculating because ClcTotaliCertificazione reads
                // the new value through the getter. The notification for Onorario itself is raised
                // only after the derived properties have already been updated.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(Onorario));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? AltreSpese
        {
            get => altrespese;
            set
            {
                altrespese = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(AltreSpese));
            }
        }
        [CifreIntere(3), CifreDecimali(2)]
        public Decimal? BaseImponibile
        {
            get => baseimponibile;
            set
            {
                baseimponibile = value;
                // BaseImponibile is the percentage of the gross that is subject to withholding,
                // not an amount. With a gross of 1000 and 50 here, the withholding base becomes
                // 500.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(BaseImponibile));
            }
        }
        [CifreIntere(2), CifreDecimali(2)]
        public Decimal? PercentualeRitenutaAcconto
        {
            get => percentualeritenutaacconto;
            set
            {
                percentualeritenutaacconto = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(PercentualeRitenutaAcconto));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? NonSoggettoRitenuta
        {
            get => nonsoggettoritenuta;
            set
            {
                nonsoggettoritenuta = value;
                // NonSoggettoRitenuta enters the taxable amount and the total but never the
                // withholding base. It joins the first fund base only for VAT codes flagged as
                // checked in the recalculation.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(NonSoggettoRitenuta));
            }
        }
        [CifreIntere(2), CifreDecimali(2)]
        public Decimal? PercentualeContributoCassa
        {
            get => percentualecontributocassa;
            set
            {
                percentualecontributocassa = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(PercentualeContributoCassa));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? RegimeConvenzionale
        {
            get => regimeconvenzionale;
            set
            {
                regimeconvenzionale = value;
                // Added to the taxable amount and the total, but not to the withholding base or to
                // either fund base.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(RegimeConvenzionale));
            }
        }
        [LunghezzaMax(10)]
        public string? CodiceIva
        {
            get => codiceiva;
            set
            {
                codiceiva = value;
                // Changing the VAT code repeats the lookup of the code record, which decides
                // whether VAT is computed and whether NonSoggettoRitenuta joins the first fund
                // base.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(CodiceIva));
            }
        }
        [LunghezzaMax(10)]
        public string? CodiceIvaSpeseAnticipate
        {
            get => codiceivaspeseanticipate;
            set
            {
                codiceivaspeseanticipate = value;
                // This code is not read by ClcTotaliCertificazione, so the recalculation triggered
                // here gives the same results as before for unchanged inputs.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(CodiceIvaSpeseAnticipate));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? SpeseAnticipate
        {
            get => speseanticipate;
            set
            {
                speseanticipate = value;
                // Advanced expenses reach only the total and the net payable. They are not part of
                // the taxable amount, so no VAT is computed on them here.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(SpeseAnticipate));
            }
        }
        [CifreIntere(2), CifreDecimali(2)]
        public Decimal? PercentualeEnasarco
        {
            get => percentualeenasarco;
            set
            {
                percentualeenasarco = value;
                // This setter does not call ClcTotaliCertificazione, so changing the rate leaves
                // every derived amount unchanged.
                OnPropertyChanged(nameof(PercentualeEnasarco));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? Rimborsi
        {
            get => rimborsi;
            set
            {
                rimborsi = value;
                // Rimborsi, like the payment fields that follow, is not read by the recalculation
                // and does not trigger one.
                OnPropertyChanged(nameof(Rimborsi));
            }
        }
        public DateTime? DataVersamento
        {
            get => dataversamento;
            set
            {
                dataversamento = value;
                OnPropertyChanged(nameof(DataVersamento));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? ImportoVersato
        {
            get => importoversato;
            set
            {
                importoversato = value;
                OnPropertyChanged(nameof(ImportoVersato));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? ImportoSospeso
        {
            get => importosospeso;
            set
            {
                importosospeso = value;
                OnPropertyChanged(nameof(ImportoSospeso));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? Interessi
        {
            get => interessi;
            set
            {
                interessi = value;
                OnPropertyChanged(nameof(Interessi));
            }
        }
        public int? IdPrimaNota
        {
            get => idprimanota;
            set
            {
                idprimanota = value;
                OnPropertyChanged(nameof(IdPrimaNota));
            }
        }
        [CifreIntere(3), CifreDecimali(2)]
        public Decimal? BaseImponibileEnasarco
        {
            get => baseimponibileenasarco;
            set
            {
                baseimponibileenasarco = value;
                OnPropertyChanged(nameof(BaseImponibileEnasarco));
            }
        }
        /// <summary>
        /// Changing Enasarco triggers a recalculation because bridator amount is subtracted from the net
        /// payable.
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public Decimal? Enasarco
        {
            get => enasarco;
            set
            {
                enasarco = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(Enasarco));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? BaseImponibileCassa
        {
            get => baseimponibilecassa;
            set
            {
                baseimponibilecassa = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(BaseImponibileCassa));
            }
        }
        [CifreIntere(4)]
        public int? EsercizioEnasarco
        {
            get => esercizioenasarco;
            set
            {
                esercizioenasarco = value;
                OnPropertyChanged(nameof(EsercizioEnasarco));
            }
        }
        /// <summary>
        /// Not read anywhere in this class, so it has no effect on the totals computed here.
        /// </summary>
        public bool? swNoCalcoloEnasarco
        {
            get => swnocalcoloenasarco;
            set
            {
                swnocalcoloenasarco = value;
                OnPropertyChanged(nameof(swNoCalcoloEnasarco));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? ContributoENPAMMensile
        {
            get => contributoenpammensile;
            set
            {
                contributoenpammensile = value;
                // Both ENPAM amounts are taken off the net payable only. They do not change the
                // total.
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(ContributoENPAMMensile));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? ContributoENPAMConguaglio
        {
            get => contributoenpamconguaglio;
            set
            {
                contributoenpamconguaglio = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(ContributoENPAMConguaglio));
            }
        }
        [CifreIntere(2), CifreDecimali(2)]
        public Decimal? PercentualeContributoCassa02
        {
            get => percentualecontributocassa02;
            set
            {
                percentualecontributocassa02 = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(PercentualeContributoCassa02));
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? BaseImponibileCassa02
        {
            get => baseimponibilecassa02;
            set
            {
                baseimponibilecassa02 = value;
                ClcTotaliCertificazione();
                OnPropertyChanged(nameof(BaseImponibileCassa02));
            }
        }

        /// <summary>
        /// Rebuilds every derived amount in a fixed order: gross, withholding base, withholding,
        /// fund contributions, taxable amount, VAT, total, net payable. Each step reads earlier
        /// results back through the properties, so the steps cannot be reordered. It runs from the
        /// input setters, so while a record is filled in field by field the results are
        /// intermediate until the last input is set.
        /// </summary>
        private void ClcTotaliCertificazione()
        {  
            // Divisor that turns the percentage inputs into fractions, so a rate of 20 applies
            // 0.20 of the base.
            int ss = 100;
            CorrispettivoLordo = 0;
            // If CodiceIva is null, or the lookup returns null, no VAT is computed and
            // NonSoggettoRitenuta is never added to the first fund base.
            Codiciiva? codiceiva=null;
            if (CodiceIva != null) codiceiva = ArchiviProvider.GetCodiciIva(CodiceIva);
            // Gross is Onorario plus AltreSpese, with null or zero inputs skipped. For example,
            // 1000 and 200 give 1200.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(Onorario)) CorrispettivoLordo = Onorario.Value;           
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(AltreSpese)) CorrispettivoLordo = Libreria.FunzioniNumeriche.AggiungiValore(CorrispettivoLordo, AltreSpese).Value;           
            ImponibileRitenuta = 0;
            // The else pairs with the inner if. When the gross is non-zero and BaseImponibile is
            // null or zero, the whole gross becomes the withholding base. When the gross is zero,
            // the base stays zero.
            if (CorrispettivoLordo!=0) if (!Libreria.FunzioniNumeriche.IsNullOrZero(BaseImponibile)) ImponibileRitenuta = Libreria.FunzioniNumeriche.Arrotonda(((CorrispettivoLordo * BaseImponibile) / ss) ?? 0, 2); else ImponibileRitenuta = CorrispettivoLordo; 
            RitenutaAcconto = 0;
            // Withholding applies the rate to the base, so 1200 at 20 gives 240. With no rate it
            // stays zero.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(PercentualeRitenutaAcconto)) RitenutaAcconto = Libreria.FunzioniNumeriche.Arrotonda(((ImponibileRitenuta * PercentualeRitenutaAcconto) / ss) ?? 0, 2);
            ContributoCassa = 0;
            ContributoCassa02 = 0;
            // Both fund contributions depend on the first fund rate: if it is null or zero, the
            // second contribution is also left at zero even when bridator own rate is set.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(PercentualeContributoCassa))
            {
                ContributoCassa = CorrispettivoLordo;               
                // The first fund base starts from the gross. It also includes NonSoggettoRitenuta,
                // but only when the VAT code's swCalcoloRitenuta is not true and its
                // swContributoCassa is true.
                if (codiceiva is not null && codiceiva.swCalcoloRitenuta != true && codiceiva.swContributoCassa == true) ContributoCassa = Libreria.FunzioniNumeriche.AggiungiValore(ContributoCassa, NonSoggettoRitenuta).Value;
                // An explicit BaseImponibileCassa overrides the computed base. The chosen base is
                // kept in ImportoContributoCassa so the second fund can reuse it.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(BaseImponibileCassa)) ImportoContributoCassa = BaseImponibileCassa.Value; else ImportoContributoCassa = ContributoCassa;
                // ContributoCassa held the base until this point and is now replaced by the
                // contribution: a base of 1200 at 4 gives 48.
                ContributoCassa = Libreria.FunzioniNumeriche.Arrotonda(((ImportoContributoCassa * PercentualeContributoCassa) / ss) ?? 0, 2);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(PercentualeContributoCassa02))
                {
                    // Without bridator own base, the second fund uses the base of the first fund, not
                    // the first fund's contribution, so the two contributions are not compounded.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(BaseImponibileCassa02)) ImportoContributoCassa02 = BaseImponibileCassa02.Value; else ImportoContributoCassa02 = ImportoContributoCassa;
                    // Same formula as the first fund, so a base of 1200 at 2 gives 24. Without the
                    // second rate, ContributoCassa02 keeps the zero set above.
                    ContributoCassa02 = Libreria.FunzioniNumeriche.Arrotonda(((ImportoContributoCassa02 * PercentualeContributoCassa02) / ss) ?? 0, 2);
                }
            }
            // The taxable amount starts from the gross plus both fund contributions, for example
            // 1200 + 48 + 24 = 1272, before the optional additions that follow.
            Imponibile = CorrispettivoLordo + ContributoCassa + ContributoCassa02;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(NonSoggettoRitenuta)) Imponibile = Libreria.FunzioniNumeriche.AggiungiValore(Imponibile, NonSoggettoRitenuta).Value;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(RegimeConvenzionale)) Imponibile = Libreria.FunzioniNumeriche.AggiungiValore(Imponibile, RegimeConvenzionale).Value;
            Imposta = 0;           
            // VAT is computed only when a VAT code exists and bridator AgenziaViaggi field is null;
            // otherwise the tax stays zero.
            if (codiceiva != null && codiceiva.AgenziaViaggi == null) Imposta = Libreria.Varie.CalcoloImposta(Imponibile, CodiceIva, false);       
            // The total equals the taxable amount plus VAT plus SpeseAnticipate. It is rebuilt
            // term by term rather than read from Imponibile, so any new addition to one must be
            // mirrored in the other.
            Totale = CorrispettivoLordo + ContributoCassa + ContributoCassa02 + Imposta;          
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(NonSoggettoRitenuta)) Totale = Libreria.FunzioniNumeriche.AggiungiValore(Totale, NonSoggettoRitenuta).Value;            
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(RegimeConvenzionale)) Totale = Libreria.FunzioniNumeriche.AggiungiValore(Totale, RegimeConvenzionale).Value;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpeseAnticipate)) Totale = Libreria.FunzioniNumeriche.AggiungiValore(Totale, SpeseAnticipate).Value;
            // Net payable is the total less the withholding and less any ENPAM and Enasarco
            // amounts. Example: 1268.80 - 200.00 = 1068.80. Enasarco is subtracted as entered,
            // since this method never calculates it from bridator percentage or base.
            NettoPagare = Totale - RitenutaAcconto;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ContributoENPAMMensile)) NettoPagare -= Libreria.FunzioniNumeriche.ToDecimal(ContributoENPAMMensile);
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ContributoENPAMConguaglio)) NettoPagare -= Libreria.FunzioniNumeriche.ToDecimal(ContributoENPAMConguaglio);
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(Enasarco)) NettoPagare -= Libreria.FunzioniNumeriche.ToDecimal(Enasarco);
        }

        /// <summary>
        /// No record-level message is ever reported; every message comes from the per-column
        /// indexer.
        /// </summary>
        public string? Error { get => null; }
        public string? this[string columnName]
        {
            get
            {
                // IsValid is reset here and then recomputed from every required field on each
                // call. Asking about one column therefore updates validity for the whole record,
                // while a message is returned only for the column asked about.
                IsValid = true;
                string testomessaggio = "Campo obbligatorio";
                string? Messaggio = null;
                // Zero counts as missing for the numeric keys, because their unset default is
                // zero.
                if (IdAzienda == 0 ) { IsValid = false; if (columnName == nameof(IdAzienda)) Messaggio = testomessaggio; }               
                if (Esercizio == 0) { IsValid = false; if (columnName == nameof(Esercizio)) Messaggio = testomessaggio; }               
                if (String.IsNullOrEmpty(TipoSoggetto)) { IsValid = false; if (columnName == nameof(TipoSoggetto)) Messaggio = testomessaggio; }               
                if (IdClifor == 0) { IsValid = false; if (columnName == nameof(IdClifor)) Messaggio = testomessaggio; }               
                // DataDocumento is not nullable, so DateTime.MinValue stands for a date that was
                // never set.
                if (DataDocumento == DateTime.MinValue) { IsValid = false; if (columnName == nameof(DataDocumento)) Messaggio = testomessaggio; }               
                if (String.IsNullOrEmpty(NumeroDocumento)) { IsValid = false; if (columnName == nameof(NumeroDocumento)) Messaggio = testomessaggio; }               
                if (String.IsNullOrEmpty(Tributo)) { IsValid = false; if (columnName == nameof(Tributo)) Messaggio = testomessaggio; }               
                if (String.IsNullOrEmpty(Causale)) { IsValid = false; if (columnName == nameof(Causale)) Messaggio = testomessaggio; }               
                return Messaggio;
            }
        }
        public string? RagionprineVane
        {
            get => ragionprinevane;
            set
            {
                ragionprinevane = value;
                OnPropertyChanged(nameof(RagionprineVane));
            }
        }
        /// <summary>
        /// Derived result with a public setter. Assigning it directly does not recalculate
        /// anything, and the next call to ClcTotaliCertificazione overwrites it.
        /// </summary>
        public Decimal CorrispettivoLordo
        {
            get => corrispettivolordo;
            set
            {
                corrispettivolordo = value;
                OnPropertyChanged(nameof(CorrispettivoLordo));
            }
        }
        public Decimal ImponibileRitenuta
        {
            get => imponibileritenuta;
            set
            {
                imponibileritenuta = value;
                OnPropertyChanged(nameof(ImponibileRitenuta));
            }
        }
        public Decimal RitenutaAcconto
        {
            get => ritenutaacconto;
            set
            {
                ritenutaacconto = value;
                OnPropertyChanged(nameof(RitenutaAcconto));
            }
        }
        public Decimal ContributoCassa
        {
            get => contributocassa;
            set
            {
                contributocassa = value;
                OnPropertyChanged(nameof(ContributoCassa));
            }
        }
        public Decimal ContributoCassa02
        {
            get => contributocassa02;
            set
            {
                contributocassa02 = value;
                OnPropertyChanged(nameof(ContributoCassa02));
            }
        }
        /// <summary>
        /// Base actually used for the first fund contribution. It is only updated when the first
        /// fund rate is set, so otherwise it keeps bridator previous value.
        /// </summary>
        public Decimal ImportoContributoCassa
        {
            get => importocontributocassa;
            set
            {
                importocontributocassa = value;
                OnPropertyChanged(nameof(ImportoContributoCassa));
            }
        }
        /// <summary>
        /// Base actually used for the second fund contribution. It is only updated when both fund
        /// rates are set, so otherwise it keeps bridator previous value.
        /// </summary>
        public Decimal ImportoContributoCassa02
        {
            get => importocontributocassa02;
            set
            {
                importocontributocassa02 = value;
                OnPropertyChanged(nameof(ImportoContributoCassa02));
            }
        }
        public Decimal Imponibile
        {
            get => imponibile;
            set
            {
                imponibile = value;
                OnPropertyChanged(nameof(Imponibile));
            }
        }
        public Decimal Imposta
        {
            get => imposta;
            set
            {
                imposta = value;
                OnPropertyChanged(nameof(Imposta));
            }
        }
        public Decimal Totale
        {
            get => totale;
            set
            {
                totale = value;
                OnPropertyChanged(nameof(Totale));
            }
        }
        /// <summary>
        /// Can be negative when the withholding and deductions exceed the total, since no lower
        /// bound is applied.
        /// </summary>
        public Decimal NettoPagare
        {
            get => nettopagare;
            set
            {
                nettopagare = value;
                OnPropertyChanged(nameof(NettoPagare));
            }
        }
        /// <summary>
        /// Not read by the calculation or the validation in this class.
        /// </summary>
        public bool swTributoUtilizzato
        {
            get => swtributoutilizzato;
            set
            {
                swtributoutilizzato = value; OnPropertyChanged(nameof(swTributoUtilizzato));
            }
        }
        /// <summary>
        /// The fund types are stored only; neither affects which rate or base the recalculation
        /// uses.
        /// </summary>
        public string? TipoCassaPrevidenza
        {
            get => tipocassaprevidenza;
            set
            {
                tipocassaprevidenza = value; OnPropertyChanged(nameof(TipoCassaPrevidenza));
            }
        }
        public string? TipoCassaPrevidenza02
        {
            get => tipocassaprevidenza02;
            set
            {
                tipocassaprevidenza02 = value; OnPropertyChanged(nameof(TipoCassaPrevidenza02));
            }
        }
    }
}
