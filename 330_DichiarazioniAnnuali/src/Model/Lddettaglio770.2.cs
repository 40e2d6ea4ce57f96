/*
 * Stores one row of values as bindable properties: two integer keys, a row number, many nullable
 * decimal amounts, nullable day counts and years, nullable flags and short strings. Each setter
 * writes its backing field and then calls OnPropertyChanged with the property's own name as a
 * string literal. No setter compares the old and new value, validates, rounds, or touches another
 * property, so stored totals stay consistent only if the caller keeps them so. The CifreIntere,
 * CifreDecimali and LunghezzaMax attributes take effect only where other code reads them by
 * reflection. Because no value is ever rejected here, any error reported through the declared
 * IDataErrorInfo interface can only describe a value that is already stored.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace DichiarazioniAnnuali.Model
{
    public partial class Lddettaglio770 : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Unlike nearly every other amount in the class, this decimal carries no CifreIntere or
        /// CifreDecimali attribute, so code that checks digits by reading those attributes finds
        /// nothing to check here. Null and 0 remain distinct values.
        /// </summary>
        public decimal? SecondaRataAccontoAnteRicalcolo
        {
            get { return secondarataaccontoantericalcolo; }
            set
            {
                // The field is written before the notification, so a handler that reads
                // SecondaRataAccontoAnteRicalcolo while handling the event already sees the new
                // value. Swapping the two lines would hand listeners the old value.
                secondarataaccontoantericalcolo = value;
                // Binding matches on this string, so it must equal the property name exactly. If
                // the property were renamed and the literal left stale, bound controls would stop
                // refreshing and the compiler would not complain.
                OnPropertyChanged("SecondaRataAccontoAnteRicalcolo");
            }
        }

        /// <summary>
        /// Non-nullable, so unlike most properties here Id can never report that no value is
        /// present. Nothing in this setter stops two instances from holding the same Id.
        /// </summary>
        public Int32 Id
        {
            get
            {
                // The getter returns the field directly, with no fallback or conversion, and the
                // other getters in the class work the same way, so a null amount reaches the
                // caller as null.
                return id;
            }
            set
            {
                id = value;
                // Notification fires on every assignment, including one that writes the same Id
                // again, because there is no equality check. Listeners that react to Id therefore
                // have to tolerate repeated events.
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Links this detail row to bridator header row. The setter does not check that the value refers
        /// to an existing header.
        /// </summary>
        public Int32 IdTestata
        {
            get
            {
                return idtestata;
            }
            set
            {
                // Only this row's own field changes. Nothing here moves the row within any
                // collection or raises a notification on the header side.
                idtestata = value;
                OnPropertyChanged("IdTestata");
            }
        }

        /// <summary>
        /// Rigo is an Int16, so it can hold only -32768 to 32767. A larger int cast to it wraps in
        /// an unchecked context or throws in a checked one, and either happens before this setter
        /// runs.
        /// </summary>
        public Int16 Rigo
        {
            get
            {
                return rigo;
            }
            set
            {
                rigo = value;
                OnPropertyChanged("Rigo");
            }
        }

        /// <summary>
        /// The attribute pair 7 and 2 matters only to code that inspects the property by
        /// reflection. The setter stores any decimal, so 12345678.125 is kept as given, with eight
        /// integer digits and three decimals.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditiDetrazioni
        {
            get
            {
                return redditidetrazioni;
            }
            set
            {
                // No rounding happens here: 100.005 stays at three decimals until some other layer
                // rounds it.
                redditidetrazioni = value;
                OnPropertyChanged("RedditiDetrazioni");
            }
        }

        /// <summary>
        /// Kept apart from RedditiDetrazioni. Neither setter touches the other, so changing one
        /// never rebalances the pair.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditiNoDetrazioni
        {
            get
            {
                return redditinodetrazioni;
            }
            set
            {
                redditinodetrazioni = value;
                OnPropertyChanged("RedditiNoDetrazioni");
            }
        }

        /// <summary>
        /// The nullable Int16 lets a day count be absent (null) rather than zero. No range check is
        /// made, so a negative or very large count is stored as given.
        /// </summary>
        public Int16? GiorniDetrazioni
        {
            get
            {
                return giornidetrazioni;
            }
            set
            {
                giornidetrazioni = value;
                OnPropertyChanged("GiorniDetrazioni");
            }
        }

        /// <summary>
        /// This count is separate from GiorniDetrazioni and PeriodoPensione, and these setters
        /// never compare them or keep them in step.
        /// </summary>
        public Int16? GiorniPensione
        {
            get
            {
                return giornipensione;
            }
            set
            {
                giornipensione = value;
                OnPropertyChanged("GiorniPensione");
            }
        }

        /// <summary>
        /// A plain stored amount, not derived from the advance or suspended fields further down.
        /// Setting it raises a notification under its own name only.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RitenuteIrpef
        {
            get
            {
                return ritenuteirpef;
            }
            set
            {
                ritenuteirpef = value;
                OnPropertyChanged("RitenuteIrpef");
            }
        }

        /// <summary>
        /// AddizionaleRegionale and each of its suffixed variants below (AnnoPrecedente,
        /// RapportiCessati, Sospesa, SospesaPerTrattenute, Altro, SospesaAltro) has its own field
        /// and setter. None is summed into this one, so any combined figure has to be computed by
        /// whoever reads them.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionale
        {
            get
            {
                return addizionaleregionale;
            }
            set
            {
                addizionaleregionale = value;
                OnPropertyChanged("AddizionaleRegionale");
            }
        }

        /// <summary>
        /// Independent of AddizionaleRegionale: assigning one leaves the other unchanged, null
        /// included.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionaleAnnoPrecedente
        {
            get
            {
                return addizionaleregionaleannoprecedente;
            }
            set
            {
                addizionaleregionaleannoprecedente = value;
                OnPropertyChanged("AddizionaleRegionaleAnnoPrecedente");
            }
        }

        /// <summary>
        /// Another independent regional amount. Because there is no equality check, a listener
        /// bound to it is notified even when the same value is written twice.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionaleRapportiCessati
        {
            get
            {
                return addizionaleregionalerapporticessati;
            }
            set
            {
                addizionaleregionalerapporticessati = value;
                OnPropertyChanged("AddizionaleRegionaleRapportiCessati");
            }
        }

        /// <summary>
        /// The AddizionaleComunale amounts SaldoAnnoPrecedente, Acconto, Saldo and
        /// AccontoAnnoSuccessivo are four independent nullable fields. A null in one does not clear
        /// the others, and no combined notification is raised.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSaldoAnnoPrecedente
        {
            get
            {
                return addizionalecomunalesaldoannoprecedente;
            }
            set
            {
                addizionalecomunalesaldoannoprecedente = value;
                OnPropertyChanged("AddizionaleComunaleSaldoAnnoPrecedente");
            }
        }

        /// <summary>
        /// Separate from AccontoAddizionaleComunale further down even though the names are similar.
        /// Each holds its own value, and assigning one does not update the other.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleAcconto
        {
            get
            {
                return addizionalecomunaleacconto;
            }
            set
            {
                addizionalecomunaleacconto = value;
                OnPropertyChanged("AddizionaleComunaleAcconto");
            }
        }

        /// <summary>
        /// Stored as given. A negative value is accepted because no setter in the class checks the
        /// sign.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSaldo
        {
            get
            {
                return addizionalecomunalesaldo;
            }
            set
            {
                addizionalecomunalesaldo = value;
                OnPropertyChanged("AddizionaleComunaleSaldo");
            }
        }

        /// <summary>
        /// Like every amount here, it changes only when assigned directly. Nothing moves it forward
        /// from AddizionaleComunaleAcconto or the reverse.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleAccontoAnnoSuccessivo
        {
            get
            {
                return addizionalecomunaleaccontoannosuccessivo;
            }
            set
            {
                addizionalecomunaleaccontoannosuccessivo = value;
                OnPropertyChanged("AddizionaleComunaleAccontoAnnoSuccessivo");
            }
        }

        /// <summary>
        /// This suspended amount is kept beside RitenuteIrpef rather than subtracted from it, so
        /// both can be non-null at once and their relationship is up to the caller.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RitenuteIrpefSospese
        {
            get
            {
                return ritenuteirpefsospese;
            }
            set
            {
                ritenuteirpefsospese = value;
                OnPropertyChanged("RitenuteIrpefSospese");
            }
        }

        /// <summary>
        /// AddizionaleRegionaleSospesa and AddizionaleRegionaleSospesaPerTrattenute are separate
        /// values. Setting one leaves the other as it was.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionaleSospesa
        {
            get
            {
                return addizionaleregionalesospesa;
            }
            set
            {
                addizionaleregionalesospesa = value;
                OnPropertyChanged("AddizionaleRegionaleSospesa");
            }
        }

        /// <summary>
        /// The notification literal is long and close to the previous one. A binding path must
        /// match it exactly or the control will not refresh.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionaleSospesaPerTrattenute
        {
            get
            {
                return addizionaleregionalesospesapertrattenute;
            }
            set
            {
                addizionaleregionalesospesapertrattenute = value;
                OnPropertyChanged("AddizionaleRegionaleSospesaPerTrattenute");
            }
        }

        /// <summary>
        /// The four AddizionaleComunaleSospesa properties are split by Acconto or Saldo, with and
        /// without Trat. Their literals differ by only a few characters, so a binding has to name
        /// the exact property.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSospesaAcconto
        {
            get
            {
                return addizionalecomunalesospesaacconto;
            }
            set
            {
                addizionalecomunalesospesaacconto = value;
                OnPropertyChanged("AddizionaleComunaleSospesaAcconto");
            }
        }

        /// <summary>
        /// Independent of AddizionaleComunaleSospesaAcconto: neither setter reads or writes the
        /// other field.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSospesaSaldo
        {
            get
            {
                return addizionalecomunalesospesasaldo;
            }
            set
            {
                addizionalecomunalesospesasaldo = value;
                OnPropertyChanged("AddizionaleComunaleSospesaSaldo");
            }
        }

        /// <summary>
        /// Note the order of the name parts, SospesaTratSaldo. The Acconto counterpart below
        /// follows the same pattern, so a path using a different order will not match.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSospesaTratSaldo
        {
            get
            {
                return addizionalecomunalesospesatratsaldo;
            }
            set
            {
                addizionalecomunalesospesatratsaldo = value;
                OnPropertyChanged("AddizionaleComunaleSospesaTratSaldo");
            }
        }

        /// <summary>
        /// The last of the four suspended municipal amounts. As with the others, null and 0 are
        /// stored as distinct values.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSospesaTratAcconto
        {
            get
            {
                return addizionalecomunalesospesatratacconto;
            }
            set
            {
                addizionalecomunalesospesatratacconto = value;
                OnPropertyChanged("AddizionaleComunaleSospesaTratAcconto");
            }
        }

        /// <summary>
        /// PrimoAccontoIrpef and SecondoAccontoIrpef are stored separately, and no code here checks
        /// their sum against any other amount.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? PrimoAccontoIrpef
        {
            get
            {
                return primoaccontoirpef;
            }
            set
            {
                primoaccontoirpef = value;
                OnPropertyChanged("PrimoAccontoIrpef");
            }
        }

        /// <summary>
        /// Writing this amount does not recompute AccontiSospesi or any other field.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? SecondoAccontoIrpef
        {
            get
            {
                return secondoaccontoirpef;
            }
            set
            {
                secondoaccontoirpef = value;
                OnPropertyChanged("SecondoAccontoIrpef");
            }
        }

        /// <summary>
        /// Stores bridator own value. It is not computed from the advance fields above.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AccontiSospesi
        {
            get
            {
                return accontisospesi;
            }
            set
            {
                accontisospesi = value;
                OnPropertyChanged("AccontiSospesi");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AccontoAddizionaleComunale
        {
            // The getter only returns the field. A view that shows this value next to
            // AddizionaleComunaleAcconto reads two unrelated fields.
            get
            {
                return accontoaddizionalecomunale;
            }
            set
            {
                accontoaddizionalecomunale = value;
                OnPropertyChanged("AccontoAddizionaleComunale");
            }
        }

        /// <summary>
        /// This suspended counterpart is stored beside AccontoAddizionaleComunale, not subtracted
        /// from it.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AccontoAddizionaleComunaleSospeso
        {
            get
            {
                return accontoaddizionalecomunalesospeso;
            }
            set
            {
                accontoaddizionalecomunalesospeso = value;
                OnPropertyChanged("AccontoAddizionaleComunaleSospeso");
            }
        }

        /// <summary>
        /// The AssistenzaFiscaleSospesa amounts (Saldo, Regionale, Comunale, TassazioneSep) are
        /// four independent fields. None of them is a total of the others.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AssistenzaFiscaleSospesaSaldo
        {
            get
            {
                return assistenzafiscalesospesasaldo;
            }
            set
            {
                assistenzafiscalesospesasaldo = value;
                OnPropertyChanged("AssistenzaFiscaleSospesaSaldo");
            }
        }

        /// <summary>
        /// Like its siblings, it raises a notification under its own name only, so a total shown
        /// elsewhere will not refresh from this event unless that total also listens here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AssistenzaFiscaleSospesaRegionale
        {
            get
            {
                return assistenzafiscalesospesaregionale;
            }
            set
            {
                assistenzafiscalesospesaregionale = value;
                OnPropertyChanged("AssistenzaFiscaleSospesaRegionale");
            }
        }

        /// <summary>
        /// Accepts null, zero or negative values without complaint.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AssistenzaFiscaleSospesaComunale
        {
            get
            {
                return assistenzafiscalesospesacomunale;
            }
            set
            {
                assistenzafiscalesospesacomunale = value;
                OnPropertyChanged("AssistenzaFiscaleSospesaComunale");
            }
        }

        /// <summary>
        /// The last of the AssistenzaFiscaleSospesa group. Its literal ends in TassazioneSep
        /// exactly as the property does.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AssistenzaFiscaleSospesaTassazioneSep
        {
            get
            {
                return assistenzafiscalesospesatassazionesep;
            }
            set
            {
                assistenzafiscalesospesatassazionesep = value;
                OnPropertyChanged("AssistenzaFiscaleSospesaTassazioneSep");
            }
        }

        /// <summary>
        /// ImpostaSostitutivaAltro and ImpostaSostitutivaSospesaAltro further down are separate
        /// fields. The three never share or copy a value.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ImpostaSostitutiva
        {
            get
            {
                return impostasostitutiva;
            }
            set
            {
                impostasostitutiva = value;
                OnPropertyChanged("ImpostaSostitutiva");
            }
        }

        /// <summary>
        /// CreditoRegionaleNonRimborsato and CreditoComunaleNonRimborsato are independent, and
        /// neither is derived from the regional or municipal amounts above.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoRegionaleNonRimborsato
        {
            get
            {
                return creditoregionalenonrimborsato;
            }
            set
            {
                creditoregionalenonrimborsato = value;
                OnPropertyChanged("CreditoRegionaleNonRimborsato");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoComunaleNonRimborsato
        {
            get
            {
                return creditocomunalenonrimborsato;
            }
            set
            {
                creditocomunalenonrimborsato = value;
                OnPropertyChanged("CreditoComunaleNonRimborsato");
            }
        }

        /// <summary>
        /// Stored, not computed: changing the income amounts above does not update ImpostaLorda, so
        /// it has to be assigned again after those inputs change.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ImpostaLorda
        {
            get
            {
                return impostalorda;
            }
            set
            {
                impostalorda = value;
                OnPropertyChanged("ImpostaLorda");
            }
        }

        /// <summary>
        /// The Detrazioni and Credito amounts from here down are plain inputs. None of these
        /// setters feeds another one.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? DetrazioniFamiliari
        {
            get
            {
                return detrazionifamiliari;
            }
            set
            {
                detrazionifamiliari = value;
                OnPropertyChanged("DetrazioniFamiliari");
            }
        }

        /// <summary>
        /// CreditoFamiglieNumerose and its NonRiconosciuto counterpart below are separate, so the
        /// part held as not recognised is not subtracted from this amount here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoFamiglieNumerose
        {
            get
            {
                return creditofamiglienumerose;
            }
            set
            {
                creditofamiglienumerose = value;
                OnPropertyChanged("CreditoFamiglieNumerose");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoFamiglieNumeroseNonRiconosciuto
        {
            get
            {
                return creditofamiglienumerosenonriconosciuto;
            }
            set
            {
                creditofamiglienumerosenonriconosciuto = value;
                OnPropertyChanged("CreditoFamiglieNumeroseNonRiconosciuto");
            }
        }

        /// <summary>
        /// Stored as given. No setter in the class applies a cap or threshold.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? DetrazioniLavoroDipendente
        {
            get
            {
                return detrazionilavorodipendente;
            }
            set
            {
                detrazionilavorodipendente = value;
                OnPropertyChanged("DetrazioniLavoroDipendente");
            }
        }

        /// <summary>
        /// Kept apart from TotaleOneriDetrazione further down. Setting either one leaves the other
        /// unchanged.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? DetrazioniOneri
        {
            get
            {
                return detrazionioneri;
            }
            set
            {
                detrazionioneri = value;
                OnPropertyChanged("DetrazioniOneri");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? DetrazioniCanoniLocazione
        {
            get
            {
                return detrazionicanonilocazione;
            }
            set
            {
                detrazionicanonilocazione = value;
                OnPropertyChanged("DetrazioniCanoniLocazione");
            }
        }

        /// <summary>
        /// CreditoPerCanoni, CreditoPerCanoniNonRiconosciuto and CreditoPerCanoniRecuperato are
        /// three independent stored amounts, and no arithmetic links them here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoPerCanoni
        {
            get
            {
                return creditopercanoni;
            }
            set
            {
                creditopercanoni = value;
                OnPropertyChanged("CreditoPerCanoni");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoPerCanoniNonRiconosciuto
        {
            get
            {
                return creditopercanoninonriconosciuto;
            }
            set
            {
                creditopercanoninonriconosciuto = value;
                OnPropertyChanged("CreditoPerCanoniNonRiconosciuto");
            }
        }

        /// <summary>
        /// Assigning this amount raises notification only for CreditoPerCanoniRecuperato, not for
        /// CreditoPerCanoni.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoPerCanoniRecuperato
        {
            get
            {
                return creditopercanonirecuperato;
            }
            set
            {
                creditopercanonirecuperato = value;
                OnPropertyChanged("CreditoPerCanoniRecuperato");
            }
        }

        /// <summary>
        /// Not a sum of the Detrazioni properties above. If DetrazioniFamiliari is set to 100 and
        /// DetrazioniOneri to 50, TotaleDetrazioni still returns whatever it last held, null
        /// included, until 150 is assigned explicitly.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? TotaleDetrazioni
        {
            get
            {
                return totaledetrazioni;
            }
            set
            {
                totaledetrazioni = value;
                OnPropertyChanged("TotaleDetrazioni");
            }
        }

        /// <summary>
        /// CreditoImpostaEstero is stored independently of RedditoEstero and ImpostaEstero below.
        /// Nothing here computes it from them.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CreditoImpostaEstero
        {
            get
            {
                return creditoimpostaestero;
            }
            set
            {
                creditoimpostaestero = value;
                OnPropertyChanged("CreditoImpostaEstero");
            }
        }

        /// <summary>
        /// A nullable Int32 year with no range check. Null means no year was given, and any int,
        /// such as 0 or 99999, is stored as it is.
        /// </summary>
        public Int32? AnnoRedditoEstero
        {
            get
            {
                return annoredditoestero;
            }
            set
            {
                annoredditoestero = value;
                OnPropertyChanged("AnnoRedditoEstero");
            }
        }

        /// <summary>
        /// Kept apart from AnnoRedditoEstero: an amount can be present while the year is null, or
        /// the reverse.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoEstero
        {
            get
            {
                return redditoestero;
            }
            set
            {
                redditoestero = value;
                OnPropertyChanged("RedditoEstero");
            }
        }

        /// <summary>
        /// Independent of RedditoEstero. No ratio between the two is enforced.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ImpostaEstero
        {
            get
            {
                return impostaestero;
            }
            set
            {
                impostaestero = value;
                OnPropertyChanged("ImpostaEstero");
            }
        }

        /// <summary>
        /// DetrazioneCompartoSicurezza and CompensoCompartoSicurezza are separate fields, and the
        /// deduction is not derived from the compensation.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? DetrazioneCompartoSicurezza
        {
            get
            {
                return detrazionecompartosicurezza;
            }
            set
            {
                detrazionecompartosicurezza = value;
                OnPropertyChanged("DetrazioneCompartoSicurezza");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? CompensoCompartoSicurezza
        {
            get
            {
                return compensocompartosicurezza;
            }
            set
            {
                compensocompartosicurezza = value;
                OnPropertyChanged("CompensoCompartoSicurezza");
            }
        }

        /// <summary>
        /// The property name is spelled Contibuti, and the notification literal repeats that
        /// spelling. Any binding path or reflection lookup has to use the same spelling to match.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContibutiPrevCompEsclPunti1e2
        {
            get
            {
                return contibutiprevcompesclpunti1e2;
            }
            set
            {
                contibutiprevcompesclpunti1e2 = value;
                OnPropertyChanged("ContibutiPrevCompEsclPunti1e2");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContibutiPrevCompNonEsclPunti1e2
        {
            get
            {
                return contibutiprevcompnonesclpunti1e2;
            }
            set
            {
                contibutiprevcompnonesclpunti1e2 = value;
                OnPropertyChanged("ContibutiPrevCompNonEsclPunti1e2");
            }
        }

        /// <summary>
        /// The PrimaOccupazAnno and PrimaOccupazTotale amounts are separate fields, so the yearly
        /// amount is never added into the total here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContibutiPrevCompPrimaOccupazAnno
        {
            get
            {
                return contibutiprevcompprimaoccupazanno;
            }
            set
            {
                contibutiprevcompprimaoccupazanno = value;
                OnPropertyChanged("ContibutiPrevCompPrimaOccupazAnno");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContibutiPrevCompPrimaOccupazTotale
        {
            get
            {
                return contibutiprevcompprimaoccupaztotale;
            }
            set
            {
                contibutiprevcompprimaoccupaztotale = value;
                OnPropertyChanged("ContibutiPrevCompPrimaOccupazTotale");
            }
        }

        /// <summary>
        /// Differenziale is stored as assigned. It is not a difference computed from any two
        /// properties in the class.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? Differenziale
        {
            get
            {
                return differenziale;
            }
            set
            {
                differenziale = value;
                OnPropertyChanged("Differenziale");
            }
        }

        /// <summary>
        /// The amount and CodiceFiscFamiliareACarico below are independent, so one can be set while
        /// the other stays null.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? PrevCompFamiliariACarico
        {
            get
            {
                return prevcompfamiliariacarico;
            }
            set
            {
                prevcompfamiliariacarico = value;
                OnPropertyChanged("PrevCompFamiliariACarico");
            }
        }

        /// <summary>
        /// To this setter, LunghezzaMax(16) is only metadata: a 20-character string, an empty
        /// string or null is stored unchanged, with no trimming or case change.
        /// </summary>
        [LunghezzaMax(16)]
        public String CodiceFiscFamiliareACarico
        {
            get
            {
                return codicefiscfamiliareacarico;
            }
            set
            {
                codicefiscfamiliareacarico = value;
                OnPropertyChanged("CodiceFiscFamiliareACarico");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? TotaleOneriEsclusiPunti1e2
        {
            get
            {
                return totaleoneriesclusipunti1e2;
            }
            set
            {
                totaleoneriesclusipunti1e2 = value;
                OnPropertyChanged("TotaleOneriEsclusiPunti1e2");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? TotaleOneriDetrazione
        {
            get
            {
                return totaleoneridetrazione;
            }
            set
            {
                totaleoneridetrazione = value;
                OnPropertyChanged("TotaleOneriDetrazione");
            }
        }

        /// <summary>
        /// Independent of CodiceFiscaleEnti below. Neither setter requires the other to be filled.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContributiEntiAssistenziali
        {
            get
            {
                return contributientiassistenziali;
            }
            set
            {
                contributientiassistenziali = value;
                OnPropertyChanged("ContributiEntiAssistenziali");
            }
        }

        /// <summary>
        /// Another 16-length string that this setter does not enforce. Whitespace is kept exactly
        /// as assigned.
        /// </summary>
        [LunghezzaMax(16)]
        public String CodiceFiscaleEnti
        {
            get
            {
                return codicefiscaleenti;
            }
            set
            {
                codicefiscaleenti = value;
                OnPropertyChanged("CodiceFiscaleEnti");
            }
        }

        /// <summary>
        /// A nullable Boolean has three states: true, false and null. A plain if on it does not
        /// compile, so readers compare with == true or call GetValueOrDefault().
        /// </summary>
        public Boolean? AssicurazioniSanitarie
        {
            get
            {
                return assicurazionisanitarie;
            }
            set
            {
                assicurazionisanitarie = value;
                OnPropertyChanged("AssicurazioniSanitarie");
            }
        }

        /// <summary>
        /// Like AssicurazioniSanitarie, this flag can be null. Writing false raises the same
        /// notification as writing true.
        /// </summary>
        public Boolean? ApplicazioneMaggioreRitenuta
        {
            get
            {
                return applicazionemaggioreritenuta;
            }
            set
            {
                applicazionemaggioreritenuta = value;
                OnPropertyChanged("ApplicazioneMaggioreRitenuta");
            }
        }

        /// <summary>
        /// The attribute says one character, but the setter accepts a string of any length, null
        /// included. No set of allowed codes is checked.
        /// </summary>
        [LunghezzaMax(1)]
        public String CasiParticolari
        {
            get
            {
                return casiparticolari;
            }
            set
            {
                casiparticolari = value;
                OnPropertyChanged("CasiParticolari");
            }
        }

        /// <summary>
        /// RedditoNetto is stored, not derived from the income and deduction amounts, so it can
        /// disagree with them until someone assigns it again.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoNetto
        {
            get
            {
                return redditonetto;
            }
            set
            {
                redditonetto = value;
                OnPropertyChanged("RedditoNetto");
            }
        }

        /// <summary>
        /// Riduzione is not subtracted from any other amount by these setters.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? Riduzione
        {
            get
            {
                return riduzione;
            }
            set
            {
                riduzione = value;
                OnPropertyChanged("Riduzione");
            }
        }

        /// <summary>
        /// ContributoSolidarieta and ContributoSolidarietaSospeso are independent stored values.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContributoSolidarieta
        {
            get
            {
                return contributosolidarieta;
            }
            set
            {
                contributosolidarieta = value;
                OnPropertyChanged("ContributoSolidarieta");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ContributoSolidarietaSospeso
        {
            get
            {
                return contributosolidarietasospeso;
            }
            set
            {
                contributosolidarietasospeso = value;
                OnPropertyChanged("ContributoSolidarietaSospeso");
            }
        }

        /// <summary>
        /// A nullable Int16 day count, like GiorniDetrazioni, with the same range of -32768 to
        /// 32767 and no further check.
        /// </summary>
        public Int16? GiorniMarittimi
        {
            get
            {
                return giornimarittimi;
            }
            set
            {
                giornimarittimi = value;
                OnPropertyChanged("GiorniMarittimi");
            }
        }

        /// <summary>
        /// AltriRedditi is not added into any total in the class.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AltriRedditi
        {
            get
            {
                return altriredditi;
            }
            set
            {
                altriredditi = value;
                OnPropertyChanged("AltriRedditi");
            }
        }

        /// <summary>
        /// Stored as assigned, and it accepts null, zero or negative values.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AbitazionePrincipale
        {
            get
            {
                return abitazioneprincipale;
            }
            set
            {
                abitazioneprincipale = value;
                OnPropertyChanged("AbitazionePrincipale");
            }
        }

        /// <summary>
        /// PeriodoPensione is an Int16? like the day counts, yet it is separate from
        /// GiorniPensione, and the two are never reconciled here.
        /// </summary>
        public Int16? PeriodoPensione
        {
            get
            {
                return periodopensione;
            }
            set
            {
                periodopensione = value;
                OnPropertyChanged("PeriodoPensione");
            }
        }

        /// <summary>
        /// Kept independent from the taxable income amounts above. Assigning it does not change
        /// them.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditiEsenti
        {
            get
            {
                return redditiesenti;
            }
            set
            {
                redditiesenti = value;
                OnPropertyChanged("RedditiEsenti");
            }
        }

        /// <summary>
        /// A nullable Int32 year with no range check, which pairs in name only with
        /// EccedenzaBonusStockOption below.
        /// </summary>
        public Int32? AnnoBonusStockOption
        {
            get
            {
                return annobonusstockoption;
            }
            set
            {
                annobonusstockoption = value;
                OnPropertyChanged("AnnoBonusStockOption");
            }
        }

        /// <summary>
        /// Can be set while AnnoBonusStockOption is null, because no setter ties the two together.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? EccedenzaBonusStockOption
        {
            get
            {
                return eccedenzabonusstockoption;
            }
            set
            {
                eccedenzabonusstockoption = value;
                OnPropertyChanged("EccedenzaBonusStockOption");
            }
        }

        /// <summary>
        /// IrpefPost2802AnnoPrec and IrpefPost2802 differ only by a suffix and are separate fields,
        /// so a binding must pick the exact name.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? IrpefPost2802AnnoPrec
        {
            get
            {
                return irpefpost2802annoprec;
            }
            set
            {
                irpefpost2802annoprec = value;
                OnPropertyChanged("IrpefPost2802AnnoPrec");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? IrpefPost2802
        {
            get
            {
                return irpefpost2802;
            }
            set
            {
                irpefpost2802 = value;
                OnPropertyChanged("IrpefPost2802");
            }
        }

        /// <summary>
        /// IrpefDaVersare is stored, not computed from the withholding or advance amounts. Changing
        /// those does not refresh it.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? IrpefDaVersare
        {
            get
            {
                return irpefdaversare;
            }
            set
            {
                irpefdaversare = value;
                OnPropertyChanged("IrpefDaVersare");
            }
        }

        /// <summary>
        /// RedditoCompresoPunto1 and RedditoCompresoPunto2 are independent amounts. The Punti1e2
        /// totals above do not depend on them here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoCompresoPunto1
        {
            get
            {
                return redditocompresopunto1;
            }
            set
            {
                redditocompresopunto1 = value;
                OnPropertyChanged("RedditoCompresoPunto1");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoCompresoPunto2
        {
            get
            {
                return redditocompresopunto2;
            }
            set
            {
                redditocompresopunto2 = value;
                OnPropertyChanged("RedditoCompresoPunto2");
            }
        }

        /// <summary>
        /// The same 16-length attribute as the other CodiceFisc strings, and likewise not enforced
        /// by the setter.
        /// </summary>
        [LunghezzaMax(16)]
        public String CodiceFiscaleAltro
        {
            get
            {
                return codicefiscalealtro;
            }
            set
            {
                codicefiscalealtro = value;
                OnPropertyChanged("CodiceFiscaleAltro");
            }
        }

        /// <summary>
        /// The attribute implies one character, but any string is stored. TipoPassaggio and
        /// TipoReddito below are independent codes.
        /// </summary>
        [LunghezzaMax(1)]
        public String TipoPassaggio
        {
            get
            {
                return tipopassaggio;
            }
            set
            {
                tipopassaggio = value;
                OnPropertyChanged("TipoPassaggio");
            }
        }

        /// <summary>
        /// No set of allowed values is enforced. An empty string and null are both accepted and
        /// remain different values.
        /// </summary>
        [LunghezzaMax(1)]
        public String TipoReddito
        {
            get
            {
                return tiporeddito;
            }
            set
            {
                tiporeddito = value;
                OnPropertyChanged("TipoReddito");
            }
        }

        /// <summary>
        /// RedditoConguagliato, its numbered variants and StraordinarioConguagliato are
        /// independent, and none of them is the total of the others.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoConguagliato
        {
            get
            {
                return redditoconguagliato;
            }
            set
            {
                redditoconguagliato = value;
                OnPropertyChanged("RedditoConguagliato");
            }
        }

        /// <summary>
        /// The numbered variants (3, 4, 5) are separate stored amounts. Each carries bridator own
        /// 7-integer, 2-decimal digit limit.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoConguagliato3
        {
            get
            {
                return redditoconguagliato3;
            }
            set
            {
                // Assigning a numbered variant raises a notification under its own name only, so a
                // view showing the sum of the variants has to listen to each one.
                redditoconguagliato3 = value;
                OnPropertyChanged("RedditoConguagliato3");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoConguagliato4
        {
            get
            {
                return redditoconguagliato4;
            }
            set
            {
                redditoconguagliato4 = value;
                OnPropertyChanged("RedditoConguagliato4");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RedditoConguagliato5
        {
            get
            {
                return redditoconguagliato5;
            }
            set
            {
                redditoconguagliato5 = value;
                OnPropertyChanged("RedditoConguagliato5");
            }
        }

        /// <summary>
        /// Stored apart from the RedditoConguagliato amounts, with no link to them in either
        /// direction.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? StraordinarioConguagliato
        {
            get
            {
                return straordinarioconguagliato;
            }
            set
            {
                straordinarioconguagliato = value;
                OnPropertyChanged("StraordinarioConguagliato");
            }
        }

        /// <summary>
        /// Each Altro property mirrors an earlier one (RitenuteAltro beside RitenuteIrpef,
        /// AddizionaleRegionaleAltro beside AddizionaleRegionale) but holds its own value, and
        /// nothing copies between a base property and its Altro counterpart.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RitenuteAltro
        {
            get
            {
                return ritenutealtro;
            }
            set
            {
                ritenutealtro = value;
                OnPropertyChanged("RitenuteAltro");
            }
        }

        /// <summary>
        /// The Sospese counterpart of RitenuteAltro. It is not subtracted from RitenuteAltro here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? RitenuteSospeseAltro
        {
            get
            {
                return ritenutesospesealtro;
            }
            set
            {
                ritenutesospesealtro = value;
                OnPropertyChanged("RitenuteSospeseAltro");
            }
        }

        /// <summary>
        /// Independent of ImpostaSostitutiva above, even when both describe related figures.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ImpostaSostitutivaAltro
        {
            get
            {
                return impostasostitutivaaltro;
            }
            set
            {
                impostasostitutivaaltro = value;
                OnPropertyChanged("ImpostaSostitutivaAltro");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? ImpostaSostitutivaSospesaAltro
        {
            get
            {
                return impostasostitutivasospesaaltro;
            }
            set
            {
                impostasostitutivasospesaaltro = value;
                OnPropertyChanged("ImpostaSostitutivaSospesaAltro");
            }
        }

        /// <summary>
        /// Independent of AddizionaleRegionale above and of AddizionaleRegionaleSospesaAltro below.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionaleAltro
        {
            get
            {
                return addizionaleregionalealtro;
            }
            set
            {
                addizionaleregionalealtro = value;
                OnPropertyChanged("AddizionaleRegionaleAltro");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleRegionaleSospesaAltro
        {
            get
            {
                return addizionaleregionalesospesaaltro;
            }
            set
            {
                addizionaleregionalesospesaaltro = value;
                OnPropertyChanged("AddizionaleRegionaleSospesaAltro");
            }
        }

        /// <summary>
        /// AddizionaleComunaleAccontoAltro and AddizionaleComunaleSaldoAltro are separate fields,
        /// mirroring the Acconto and Saldo split above.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleAccontoAltro
        {
            get
            {
                return addizionalecomunaleaccontoaltro;
            }
            set
            {
                addizionalecomunaleaccontoaltro = value;
                OnPropertyChanged("AddizionaleComunaleAccontoAltro");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public Decimal? AddizionaleComunaleSaldoAltro
        {
            get
            {
                return addizionalecomunalesaldoaltro;
            }
            set
            {
                // The last Altro amount. Like all of them, it stores null, zero and negative
                // values alike with no sign check, and then notifies under its exact property
                // name.
                addizionalecomunalesaldoaltro = value;
                OnPropertyChanged("AddizionaleComunaleSaldoAltro");
            }
        }
    }
}
