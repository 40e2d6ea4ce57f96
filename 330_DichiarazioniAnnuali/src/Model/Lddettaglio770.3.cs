/*
 * Holds another group of values for the partial Lddettaglio770 model, which derives from
 * Libreria.ZENRELORModel and declares System.ComponentModel.IDataErrorInfo. The groups are
 * suspended addizionale comunale amounts, IncrementoProd, TitoloImposta, TassSeparata, TFR and
 * TFR2000IndEquip / TFR2000AltreInden, and each value is a nullable property backed by one field.
 * Every setter does two things in a fixed order: it writes its own backing field, then calls
 * OnPropertyChanged with the property name produced by nameof. No accessor here computes, rounds,
 * validates or cross-checks a value, and no property reads or writes another property's field. The
 * digit-count and length attributes are metadata attached to the properties; the setters do not
 * apply them.
 */
namespace DichiarazioniAnnuali.Model {
    public partial class Lddettaglio770 : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo {
        /// <summary>
        /// Every decimal? property below has the same shape. CifreIntere(7) and CifreDecimali(2)
        /// attach the numbers 7 and 2 to the property, but the setter stores whatever decimal
        /// arrives. For example, 12345678.901m is kept exactly as given, with no rounding,
        /// truncation or range check.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? AddizionaleComunaleSospesaAltro {
            // The getter returns the backing field with no conversion or default substitution. A
            // null that was assigned comes back as null, not as zero.
            get => addizionalecomunalesospesaaltro;
            set {
                // The field is written before the notification. A handler that reacts to
                // OnPropertyChanged and reads the property back therefore sees the new value, not
                // the previous one.
                addizionalecomunalesospesaaltro = value;
                // There is no equality check before notifying, so assigning 50.00 twice in a row
                // raises two notifications. Because nameof produces the identifier, renaming the
                // property through refactoring also renames the notified string.
                OnPropertyChanged(nameof(AddizionaleComunaleSospesaAltro));
            }
        }

        /// <summary>
        /// This value sits in its own field, separate from AddizionaleComunaleSospesaAltro. Setting
        /// either one leaves the other unchanged and raises only its own notification.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? AddizionaleComunaleAccontoSospesaAltro {
            get => addizionalecomunaleaccontosospesaaltro;
            set {
                addizionalecomunaleaccontosospesaaltro = value;
                OnPropertyChanged(nameof(AddizionaleComunaleAccontoSospesaAltro));
            }
        }

        /// <summary>
        /// The IncrementoProd group starts here. Its totals are plain stored values: nothing here
        /// adds up redditi or ritenute from the other properties. A caller that changes one amount
        /// must therefore assign any related total itself.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdTotaleRedditi {
            get => incrementoprodtotaleredditi;
            set {
                incrementoprodtotaleredditi = value;
                OnPropertyChanged(nameof(IncrementoProdTotaleRedditi));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdTotaleRitenute {
            get => incrementoprodtotaleritenute;
            set {
                incrementoprodtotaleritenute = value;
                OnPropertyChanged(nameof(IncrementoProdTotaleRitenute));
            }
        }

        /// <summary>
        /// This value is stored independently of IncrementoProdTotaleRitenute and is never compared
        /// with it. For example, 200 suspended against a total of 100 is accepted by both setters.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdRitenuteSospese {
            get => incrementoprodritenutesospese;
            set {
                incrementoprodritenutesospese = value;
                OnPropertyChanged(nameof(IncrementoProdRitenuteSospese));
            }
        }

        /// <summary>
        /// This is a three-state flag: true, false and null are stored as distinct values. The
        /// setter does not turn null into false, so anything that reads the flag has to handle null
        /// on its own.
        /// </summary>
        public bool? IncrementoProdVedereIstruzioni {
            get => incrementoprodvedereistruzioni;
            set {
                incrementoprodvedereistruzioni = value;
                OnPropertyChanged(nameof(IncrementoProdVedereIstruzioni));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdRedditiNonImponibili {
            get => incrementoprodredditinonimponibili;
            set {
                incrementoprodredditinonimponibili = value;
                OnPropertyChanged(nameof(IncrementoProdRedditiNonImponibili));
            }
        }

        /// <summary>
        /// LunghezzaMax(16) records a length of 16, but the setter accepts any string, including
        /// null, an empty string or one longer than 16 characters. It stores the string without
        /// trimming and without changing its case.
        /// </summary>
        [Libreria.LunghezzaMax(16)]
        public string IncrementoProdCodiceFiscaleAltro {
            get => incrementoprodcodicefiscalealtro;
            set {
                incrementoprodcodicefiscalealtro = value;
                OnPropertyChanged(nameof(IncrementoProdCodiceFiscaleAltro));
            }
        }

        /// <summary>
        /// The Altro properties in each group hold their own amounts in separate fields. No
        /// accessor copies or derives them from the matching properties without Altro, or the other
        /// way round.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdRedditiAltro {
            get => incrementoprodredditialtro;
            set {
                incrementoprodredditialtro = value;
                OnPropertyChanged(nameof(IncrementoProdRedditiAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdRitenuteAltro {
            get => incrementoprodritenutealtro;
            set {
                incrementoprodritenutealtro = value;
                OnPropertyChanged(nameof(IncrementoProdRitenuteAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdRitenuteSospeseAltro {
            get => incrementoprodritenutesospesealtro;
            set {
                incrementoprodritenutesospesealtro = value;
                OnPropertyChanged(nameof(IncrementoProdRitenuteSospeseAltro));
            }
        }

        /// <summary>
        /// This flag is separate from IncrementoProdVedereIstruzioni. Assigning one raises only its
        /// own notification and leaves the other flag's value as it was.
        /// </summary>
        public bool? IncrementoProdVedereIstruzioniAltro {
            get => incrementoprodvedereistruzionialtro;
            set {
                incrementoprodvedereistruzionialtro = value;
                OnPropertyChanged(nameof(IncrementoProdVedereIstruzioniAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? IncrementoProdRedditiNonImpAltro {
            get => incrementoprodredditinonimpaltro;
            set {
                incrementoprodredditinonimpaltro = value;
                OnPropertyChanged(nameof(IncrementoProdRedditiNonImpAltro));
            }
        }

        /// <summary>
        /// The TitoloImposta group starts here. As with the other groups, the totals are assigned
        /// by callers and are never computed from the Altro amounts or any other property.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaTotaleRedditi {
            get => titoloimpostatotaleredditi;
            set {
                titoloimpostatotaleredditi = value;
                OnPropertyChanged(nameof(TitoloImpostaTotaleRedditi));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaTotaleRitenute {
            get => titoloimpostatotaleritenute;
            set {
                titoloimpostatotaleritenute = value;
                OnPropertyChanged(nameof(TitoloImpostaTotaleRitenute));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaTotaleAddizionaleRegionale {
            get => titoloimpostatotaleaddizionaleregionale;
            set {
                titoloimpostatotaleaddizionaleregionale = value;
                OnPropertyChanged(nameof(TitoloImpostaTotaleAddizionaleRegionale));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaTotaleIrpefSospesa {
            get => titoloimpostatotaleirpefsospesa;
            set {
                titoloimpostatotaleirpefsospesa = value;
                OnPropertyChanged(nameof(TitoloImpostaTotaleIrpefSospesa));
            }
        }

        /// <summary>
        /// This is a short? with no digit attributes, so it holds whole numbers from -32768 to
        /// 32767, or null. The setter stores any value in that range and does not check it against
        /// a list of allowed codes.
        /// </summary>
        public short? TitoloImpostaCausale {
            get => titoloimpostacausale;
            set {
                titoloimpostacausale = value;
                OnPropertyChanged(nameof(TitoloImpostaCausale));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaRedditiAltro {
            get => titoloimpostaredditialtro;
            set {
                titoloimpostaredditialtro = value;
                OnPropertyChanged(nameof(TitoloImpostaRedditiAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaRitenuteAltro {
            get => titoloimpostaritenutealtro;
            set {
                titoloimpostaritenutealtro = value;
                OnPropertyChanged(nameof(TitoloImpostaRitenuteAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaAddizRegionaleAltro {
            get => titoloimpostaaddizregionalealtro;
            set {
                titoloimpostaaddizregionalealtro = value;
                OnPropertyChanged(nameof(TitoloImpostaAddizRegionaleAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaRitenuteSospeseAltro {
            get => titoloimpostaritenutesospesealtro;
            set {
                titoloimpostaritenutesospesealtro = value;
                OnPropertyChanged(nameof(TitoloImpostaRitenuteSospeseAltro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TitoloImpostaAddizRegSospesaAltro {
            get => titoloimpostaaddizregsospesaaltro;
            set {
                titoloimpostaaddizregsospesaaltro = value;
                OnPropertyChanged(nameof(TitoloImpostaAddizRegSospesaAltro));
            }
        }

        /// <summary>
        /// Years and months are two independent short? fields with no carry between them. Assigning
        /// 14 to TitoloImpostaMesiPartecipazione stores 14; it does not add a year to
        /// TitoloImpostaAnniPartecipazione.
        /// </summary>
        public short? TitoloImpostaAnniPartecipazione {
            get => titoloimpostaannipartecipazione;
            set {
                titoloimpostaannipartecipazione = value;
                OnPropertyChanged(nameof(TitoloImpostaAnniPartecipazione));
            }
        }

        public short? TitoloImpostaMesiPartecipazione {
            get => titoloimpostamesipartecipazione;
            set {
                titoloimpostamesipartecipazione = value;
                OnPropertyChanged(nameof(TitoloImpostaMesiPartecipazione));
            }
        }

        /// <summary>
        /// Like the other 16-length string properties, this accepts any string, so a value shorter
        /// or longer than 16 characters is stored as it is.
        /// </summary>
        [Libreria.LunghezzaMax(16)]
        public string TitoloImpostaCodiceFiscale {
            get => titoloimpostacodicefiscale;
            set {
                titoloimpostacodicefiscale = value;
                OnPropertyChanged(nameof(TitoloImpostaCodiceFiscale));
            }
        }

        /// <summary>
        /// The TassSeparata group starts here. Each compensi, detrazione and ritenute amount is a
        /// stored value; none is recalculated when another one in the group changes.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataCompensiDetrazioni {
            get => tassseparatacompensidetrazioni;
            set {
                tassseparatacompensidetrazioni = value;
                OnPropertyChanged(nameof(TassSeparataCompensiDetrazioni));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataCompartoSicurezza {
            get => tassseparatacompartosicurezza;
            set {
                tassseparatacompartosicurezza = value;
                OnPropertyChanged(nameof(TassSeparataCompartoSicurezza));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataCompensiNoDetrazioni {
            get => tassseparatacompensinodetrazioni;
            set {
                tassseparatacompensinodetrazioni = value;
                OnPropertyChanged(nameof(TassSeparataCompensiNoDetrazioni));
            }
        }

        /// <summary>
        /// Nothing here subtracts this detrazione from the compensi properties or recomputes
        /// TassSeparataRitenute when it changes. Every one of them keeps whatever value it was last
        /// given.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataDetrazione {
            get => tassseparatadetrazione;
            set {
                tassseparatadetrazione = value;
                OnPropertyChanged(nameof(TassSeparataDetrazione));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataRitenute {
            get => tassseparataritenute;
            set {
                tassseparataritenute = value;
                OnPropertyChanged(nameof(TassSeparataRitenute));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataRitenuteSospese {
            get => tassseparataritenutesospese;
            set {
                tassseparataritenutesospese = value;
                OnPropertyChanged(nameof(TassSeparataRitenuteSospese));
            }
        }

        /// <summary>
        /// This is an int? rather than a decimal and carries no digit attributes. Any int is
        /// accepted, so a two-digit value such as 23 is stored as 23 and is not expanded into a
        /// four-digit year.
        /// </summary>
        public int? TassSeparataAnnoSuccessione {
            get => tassseparataannosuccessione;
            set {
                tassseparataannosuccessione = value;
                OnPropertyChanged(nameof(TassSeparataAnnoSuccessione));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataCompensiAltroDetrazioni {
            get => tassseparatacompensialtrodetrazioni;
            set {
                tassseparatacompensialtrodetrazioni = value;
                OnPropertyChanged(nameof(TassSeparataCompensiAltroDetrazioni));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataCompensiAltroNoDetrazioni {
            get => tassseparatacompensialtronodetrazioni;
            set {
                tassseparatacompensialtronodetrazioni = value;
                OnPropertyChanged(nameof(TassSeparataCompensiAltroNoDetrazioni));
            }
        }

        /// <summary>
        /// The identifier, its backing field and the notified name all share the spelling
        /// Ritentute. Because nameof emits the identifier exactly, code that listens by string must
        /// compare against TassSeparataRitentuteAltro.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataRitentuteAltro {
            get => tassseparataritentutealtro;
            set {
                tassseparataritentutealtro = value;
                OnPropertyChanged(nameof(TassSeparataRitentuteAltro));
            }
        }
        /// <summary>
        /// The same spelling carries over here, so the name raised is
        /// TassSeparataRitentuteAltroSospese.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataRitentuteAltroSospese {
            get => tassseparataritentutealtrosospese;
            set {
                tassseparataritentutealtrosospese = value;
                OnPropertyChanged(nameof(TassSeparataRitentuteAltroSospese));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TassSeparataDetrazioniAltro {
            get => tassseparatadetrazionialtro;
            set {
                tassseparatadetrazionialtro = value;
                OnPropertyChanged(nameof(TassSeparataDetrazioniAltro));
            }
        }

        /// <summary>
        /// Like TassSeparataAnnoSuccessione, this is an unconstrained int?. Negative numbers and
        /// zero are stored just like any other value.
        /// </summary>
        public int? TassSeparataPeriodoImpostaAltro {
            get => tassseparataperiodoimpostaaltro;
            set {
                tassseparataperiodoimpostaaltro = value;
                OnPropertyChanged(nameof(TassSeparataPeriodoImpostaAltro));
            }
        }

        /// <summary>
        /// This 16-length string is stored independently of TitoloImpostaCodiceFiscale and
        /// IncrementoProdCodiceFiscaleAltro. Setting one never fills in the others.
        /// </summary>
        [Libreria.LunghezzaMax(16)]
        public string TassSeparataCodiceFiscaleAltro {
            get => tassseparatacodicefiscalealtro;
            set {
                tassseparatacodicefiscalealtro = value;
                OnPropertyChanged(nameof(TassSeparataCodiceFiscaleAltro));
            }
        }

        /// <summary>
        /// The TFR group starts here. Its amounts for the current year and for earlier years are
        /// separate fields, and none of them is derived from another.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRSommeAnno {
            get => tfrsommeanno;
            set {
                tfrsommeanno = value;
                OnPropertyChanged(nameof(TFRSommeAnno));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRAccontiAnno {
            get => tfraccontianno;
            set {
                tfraccontianno = value;
                OnPropertyChanged(nameof(TFRAccontiAnno));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRDetrazioniAnno {
            get => tfrdetrazionianno;
            set {
                tfrdetrazionianno = value;
                OnPropertyChanged(nameof(TFRDetrazioniAnno));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRRitenuteAnno {
            get => tfrritenuteanno;
            set {
                tfrritenuteanno = value;
                OnPropertyChanged(nameof(TFRRitenuteAnno));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRRitenuteSospeseAnno {
            get => tfrritenutesospeseanno;
            set {
                tfrritenutesospeseanno = value;
                OnPropertyChanged(nameof(TFRRitenuteSospeseAnno));
            }
        }

        /// <summary>
        /// The amounts for earlier years and for the current year are never added together by these
        /// accessors. For example, 300 here and 200 in TFRRitenuteAnno stay as 300 and 200, with no
        /// combined total stored anywhere.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRRitenuteAnniPrecedenti {
            get => tfrritenuteanniprecedenti;
            set {
                tfrritenuteanniprecedenti = value;
                OnPropertyChanged(nameof(TFRRitenuteAnniPrecedenti));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRRitenuteAnniPrecedentiSospese {
            get => tfrritenuteanniprecedentisospese;
            set {
                tfrritenuteanniprecedentisospese = value;
                OnPropertyChanged(nameof(TFRRitenuteAnniPrecedentiSospese));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRQuoteSpettanti2122 {
            get => tfrquotespettanti2122;
            set {
                tfrquotespettanti2122 = value;
                OnPropertyChanged(nameof(TFRQuoteSpettanti2122));
            }
        }

        /// <summary>
        /// The amounts up to 2000 and from 2001 are kept apart in separate fields. No accessor here
        /// keeps their sum or checks it against the TFRVersatoAlFondo values.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRAccantonamentoAl2000 {
            get => tfraccantonamentoal2000;
            set {
                tfraccantonamentoal2000 = value;
                OnPropertyChanged(nameof(TFRAccantonamentoAl2000));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRAccantonamentoDal2001 {
            get => tfraccantonamentodal2001;
            set {
                tfraccantonamentodal2001 = value;
                OnPropertyChanged(nameof(TFRAccantonamentoDal2001));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRVersatoAlFondoAl2000 {
            get => tfrversatoalfondoal2000;
            set {
                tfrversatoalfondoal2000 = value;
                OnPropertyChanged(nameof(TFRVersatoAlFondoAl2000));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRVersatoAlFondoDal2001 {
            get => tfrversatoalfondodal2001;
            set {
                tfrversatoalfondodal2001 = value;
                OnPropertyChanged(nameof(TFRVersatoAlFondoDal2001));
            }
        }

        /// <summary>
        /// This value is stored independently of TFRVersatoAlFondoDal2001. Assigning one leaves the
        /// other's value unchanged.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRVersatoAlFondoDal2007 {
            get => tfrversatoalfondodal2007;
            set {
                tfrversatoalfondodal2007 = value;
                OnPropertyChanged(nameof(TFRVersatoAlFondoDal2007));
            }
        }

        /// <summary>
        /// A DateTime? keeps the date and time together, and the setter keeps any time part and
        /// Kind exactly as given. Because of this, comparing two of these dates for equality also
        /// compares their times.
        /// </summary>
        public System.DateTime? TFRDataInizioRapportoLavoro {
            get => tfrdatainiziorapportolavoro;
            set {
                tfrdatainiziorapportolavoro = value;
                OnPropertyChanged(nameof(TFRDataInizioRapportoLavoro));
            }
        }

        /// <summary>
        /// The setters do not enforce any order between the start and end dates. A cessation date
        /// earlier than the start date is stored as it is, and so is either date being null.
        /// </summary>
        public System.DateTime? TFRDataCessazioneRapportoLavoro {
            get => tfrdatacessazionerapportolavoro;
            set {
                tfrdatacessazionerapportolavoro = value;
                OnPropertyChanged(nameof(TFRDataCessazioneRapportoLavoro));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRQuotaEccedente {
            get => tfrquotaeccedente;
            set {
                tfrquotaeccedente = value;
                OnPropertyChanged(nameof(TFRQuotaEccedente));
            }
        }

        /// <summary>
        /// This is an unconstrained int?, so zero, a negative count or a number larger than a
        /// year's days is stored without any check.
        /// </summary>
        public int? TFRGiorniSospensione {
            get => tfrgiornisospensione;
            set {
                tfrgiornisospensione = value;
                OnPropertyChanged(nameof(TFRGiorniSospensione));
            }
        }

        /// <summary>
        /// This flag has three states, the same as the other bool? properties. Null is stored as
        /// its own state and is not treated as false.
        /// </summary>
        public bool? TFRswTempoDeterminato {
            get => tfrswtempodeterminato;
            set {
                tfrswtempodeterminato = value;
                OnPropertyChanged(nameof(TFRswTempoDeterminato));
            }
        }

        /// <summary>
        /// As with the other year and month pairs, TFRAnniCommisurazione and TFRMesiCommisurazione
        /// are independent. A value of 12 or more in the months is never carried over into the
        /// years.
        /// </summary>
        public short? TFRAnniCommisurazione {
            get => tfrannicommisurazione;
            set {
                tfrannicommisurazione = value;
                OnPropertyChanged(nameof(TFRAnniCommisurazione));
            }
        }

        public short? TFRMesiCommisurazione {
            get => tfrmesicommisurazione;
            set {
                tfrmesicommisurazione = value;
                OnPropertyChanged(nameof(TFRMesiCommisurazione));
            }
        }

        public short? TFRAnnoConvenzionale {
            get => tfrannoconvenzionale;
            set {
                tfrannoconvenzionale = value;
                OnPropertyChanged(nameof(TFRAnnoConvenzionale));
            }
        }

        /// <summary>
        /// The part-time years and months are separate from the commisurazione years and months
        /// above. Changing one pair never adjusts the other.
        /// </summary>
        public short? TFRAnniPartTime {
            get => tfranniparttime;
            set {
                tfranniparttime = value;
                OnPropertyChanged(nameof(TFRAnniPartTime));
            }
        }

        public short? TFRMesiPartTime {
            get => tfrmesiparttime;
            set {
                tfrmesiparttime = value;
                OnPropertyChanged(nameof(TFRMesiPartTime));
            }
        }

        /// <summary>
        /// The percentage uses the same 7 and 2 attributes as the money amounts, and the setter
        /// does not limit it to 0–100, so 150.5 is stored unchanged. This code does not settle
        /// whether half is written as 50 or as 0.5.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRPercentualePartTime {
            get => tfrpercentualeparttime;
            set {
                tfrpercentualeparttime = value;
                OnPropertyChanged(nameof(TFRPercentualePartTime));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRIndennitaEquipollenteErogata {
            get => tfrindennitaequipollenteerogata;
            set {
                tfrindennitaequipollenteerogata = value;
                OnPropertyChanged(nameof(TFRIndennitaEquipollenteErogata));
            }
        }

        /// <summary>
        /// The attribute records a length of 1, but the setter still accepts an empty string, null
        /// or a longer string, and it stores the value unchanged.
        /// </summary>
        [Libreria.LunghezzaMax(1)]
        public string TFRIndennitaEquipollenteErogataTitolo {
            get => tfrindennitaequipollenteerogatatitolo;
            set {
                tfrindennitaequipollenteerogatatitolo = value;
                OnPropertyChanged(nameof(TFRIndennitaEquipollenteErogataTitolo));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRIndennitaEquipollenteAnniPrecedenti {
            get => tfrindennitaequipollenteanniprecedenti;
            set {
                tfrindennitaequipollenteanniprecedenti = value;
                OnPropertyChanged(nameof(TFRIndennitaEquipollenteAnniPrecedenti));
            }
        }

        public int? TFRIndennitaEquipollAnnoUltimaErogazione {
            get => tfrindennitaequipollannoultimaerogazione;
            set {
                tfrindennitaequipollannoultimaerogazione = value;
                OnPropertyChanged(nameof(TFRIndennitaEquipollAnnoUltimaErogazione));
            }
        }

        /// <summary>
        /// A byte? holds 0 to 255, or null. A constant such as 256 will not compile when assigned
        /// to it. An int computed at run time needs an explicit cast, which wraps 256 to 0 in an
        /// unchecked context and throws an OverflowException in a checked one.
        /// </summary>
        public byte? TFRIndennitaEquipollenteRata {
            get => tfrindennitaequipollenterata;
            set {
                tfrindennitaequipollenterata = value;
                OnPropertyChanged(nameof(TFRIndennitaEquipollenteRata));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRAltreIndennitaErogate {
            get => tfraltreindennitaerogate;
            set {
                tfraltreindennitaerogate = value;
                OnPropertyChanged(nameof(TFRAltreIndennitaErogate));
            }
        }

        /// <summary>
        /// The rata type and the rata are two separate byte? fields with the same 0–255 range.
        /// Setting one never sets the other.
        /// </summary>
        public byte? TFRIndennitaEquipollenteTipoRata {
            get => tfrindennitaequipollentetiporata;
            set {
                tfrindennitaequipollentetiporata = value;
                OnPropertyChanged(nameof(TFRIndennitaEquipollenteTipoRata));
            }
        }

        [Libreria.LunghezzaMax(1)]
        public string TFRAltreIndennitaErogateTitolo {
            get => tfraltreindennitaerogatetitolo;
            set {
                tfraltreindennitaerogatetitolo = value;
                OnPropertyChanged(nameof(TFRAltreIndennitaErogateTitolo));
            }
        }

        /// <summary>
        /// The TFR2000IndEquip properties start here and are declared interleaved with the
        /// remaining TFRAltreIndennita ones. Each one still touches only its own field, whatever
        /// its position in the declaration order.
        /// </summary>
        public byte? TFR2000IndEquipRata {
            get => tfr2000indequiprata;
            set {
                tfr2000indequiprata = value;
                OnPropertyChanged(nameof(TFR2000IndEquipRata));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFRAltreIndennitaErogateAnniPrecedenti {
            get => tfraltreindennitaerogateanniprecedenti;
            set {
                tfraltreindennitaerogateanniprecedenti = value;
                OnPropertyChanged(nameof(TFRAltreIndennitaErogateAnniPrecedenti));
            }
        }

        public byte? TFR2000IndEquipTipoRata {
            get => tfr2000indequiptiporata;
            set {
                tfr2000indequiptiporata = value;
                OnPropertyChanged(nameof(TFR2000IndEquipTipoRata));
            }
        }

        /// <summary>
        /// This is another unconstrained 16-length string. It is kept separate from the other
        /// codice fiscale properties and is not copied from any of them.
        /// </summary>
        [Libreria.LunghezzaMax(16)]
        public string TFRAltreIndennitaCodFiscaleSostituto {
            get => tfraltreindennitacodfiscalesostituto;
            set {
                tfraltreindennitacodfiscalesostituto = value;
                OnPropertyChanged(nameof(TFRAltreIndennitaCodFiscaleSostituto));
            }
        }


        public short? TFR2000IndEquipAnniCommisurazione {
            get => tfr2000indequipannicommisurazione;
            set {
                tfr2000indequipannicommisurazione = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAnniCommisurazione));
            }
        }

        /// <summary>
        /// The convenzionali years and months form a third independent pair with no carry.
        /// Assigning 13 months stores 13 and leaves TFR2000IndEquipAnniConvenzionali unchanged.
        /// </summary>
        public short? TFR2000IndEquipAnniConvenzionali {
            get => tfr2000indequipanniconvenzionali;
            set {
                tfr2000indequipanniconvenzionali = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAnniConvenzionali));
            }
        }

        public short? TFR2000IndEquipMesiConvenzionali {
            get => tfr2000indequipmesiconvenzionali;
            set {
                tfr2000indequipmesiconvenzionali = value;
                OnPropertyChanged(nameof(TFR2000IndEquipMesiConvenzionali));
            }
        }

        /// <summary>
        /// This pairs with TFR2000IndEquipMesiiPartTime below. Neither one adjusts the other, and
        /// neither reads the TFRAnniPartTime and TFRMesiPartTime values.
        /// </summary>
        public short? TFR2000IndEquipAnniPartTime {
            get => tfr2000indequipanniparttime;
            set {
                tfr2000indequipanniparttime = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAnniPartTime));
            }
        }

        /// <summary>
        /// TFR2000IndEquipMesiiPartTime is spelled this way in bridator name, and bindings use that
        /// exact string.
        /// </summary>
        public short? TFR2000IndEquipMesiiPartTime {
            get => tfr2000indequipmesiiparttime;
            set {
                tfr2000indequipmesiiparttime = value;
                // The name raised here has the doubled i, because nameof copies the identifier as
                // written. The notified string and the property name therefore stay identical if
                // the property is renamed through refactoring.
                OnPropertyChanged(nameof(TFR2000IndEquipMesiiPartTime));
            }
        }

        /// <summary>
        /// Like TFRPercentualePartTime, this is an unbounded decimal?, so values above 100 or below
        /// zero are accepted unchanged.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquipPercentualePartTime {
            get => tfr2000indequippercentualeparttime;
            set {
                tfr2000indequippercentualeparttime = value;
                OnPropertyChanged(nameof(TFR2000IndEquipPercentualePartTime));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquipAmmontareMaturato {
            get => tfr2000indequipammontarematurato;
            set {
                tfr2000indequipammontarematurato = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAmmontareMaturato));
            }
        }

        /// <summary>
        /// The erogato amount is independent of TFR2000IndEquipAmmontareMaturato. An erogato larger
        /// than the maturato is accepted, and changing either one leaves the other as it was.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquipAmmontareErogato {
            get => tfr2000indequipammontareerogato;
            set {
                tfr2000indequipammontareerogato = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAmmontareErogato));
            }
        }

        [Libreria.LunghezzaMax(1)]
        public string TFR2000IndEquipAmmontareErogatoTitolo {
            get => tfr2000indequipammontareerogatotitolo;
            set {
                tfr2000indequipammontareerogatotitolo = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAmmontareErogatoTitolo));
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquipAmmontareErogatoAnniPrec {
            get => tfr2000indequipammontareerogatoanniprec;
            set {
                tfr2000indequipammontareerogatoanniprec = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAmmontareErogatoAnniPrec));
            }
        }

        /// <summary>
        /// This is an unconstrained int? like the other year fields. It is not compared with
        /// TFRIndennitaEquipollAnnoUltimaErogazione or with any date property.
        /// </summary>
        public int? TFR2000IndEquipAnnoUltimaErogazione {
            get => tfr2000indequipannoultimaerogazione;
            set {
                tfr2000indequipannoultimaerogazione = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAnnoUltimaErogazione));
            }
        }

        /// <summary>
        /// The amount and the percentage destined to the fund are stored separately, and neither is
        /// derived from the other or from TFR2000IndEquipAmmontareMaturato.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquipAmmontareDestinatoAFondo {
            get => tfr2000indequipammontaredestinatoafondo;
            set {
                tfr2000indequipammontaredestinatoafondo = value;
                OnPropertyChanged(nameof(TFR2000IndEquipAmmontareDestinatoAFondo));
            }
        }

        /// <summary>
        /// The identifier is spelled TFR2000IndEquiPercentualeDestinatoAFondo, without the p after
        /// Equi, and nameof raises exactly that string. A listener comparing against the spelling
        /// used by the neighbouring properties would not match it.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquiPercentualeDestinatoAFondo {
            get => tfr2000indequipercentualedestinatoafondo;
            set {
                tfr2000indequipercentualedestinatoafondo = value;
                OnPropertyChanged(nameof(TFR2000IndEquiPercentualeDestinatoAFondo));
            }
        }

        /// <summary>
        /// Fund reductions are stored as an independent amount. Nothing here subtracts them from
        /// TFR2000IndEquipAmmontareDestinatoAFondo or from any other value.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000IndEquipRiduzioniFondo {
            get => tfr2000indequipriduzionifondo;
            set {
                tfr2000indequipriduzionifondo = value;
                OnPropertyChanged(nameof(TFR2000IndEquipRiduzioniFondo));
            }
        }

        /// <summary>
        /// The TFR2000AltreInden properties start here. They are stored apart from the
        /// TFRAltreIndennita values declared earlier, and no accessor links the two sets.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000AltreIndenAmmontareErogato {
            get => tfr2000altreindenammontareerogato;
            set {
                tfr2000altreindenammontareerogato = value;
                OnPropertyChanged(nameof(TFR2000AltreIndenAmmontareErogato));
            }
        }

        /// <summary>
        /// This is a 1-length string like the other Titolo properties, and the setter stores any
        /// string it receives, including null.
        /// </summary>
        [Libreria.LunghezzaMax(1)]
        public string TFR2000AltreIndenAmmontareErogatoTitolo {
            get => tfr2000altreindenammontareerogatotitolo;
            set {
                tfr2000altreindenammontareerogatotitolo = value;
                OnPropertyChanged(nameof(TFR2000AltreIndenAmmontareErogatoTitolo));
            }
        }

        /// <summary>
        /// The property name is shortened to AmmontErogato, while bridator backing field is spelled
        /// ammonterogato. Bindings follow the property name.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? TFR2000AltreIndenAmmontErogatoAnniPrec {
            // The getter and setter read and write the field under its own spelling. Because the
            // notification uses nameof of the property, listeners never see the field's name.
            get => tfr2000altreindenammonterogatoanniprec;
            set {
                tfr2000altreindenammonterogatoanniprec = value;
                OnPropertyChanged(nameof(TFR2000AltreIndenAmmontErogatoAnniPrec));
            }
        }
    }
}
