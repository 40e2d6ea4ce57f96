/*
 * A bindable record of one periodic settlement, whose properties each store a value and then call
 * OnPropertyChanged with their own name. Three members are derived rather than stored.
 * MeseDescrizione turns the numeric Mese into a label, and Cd6Debito and Cd6Credito are recomputed
 * on each read from cd4IvaEsigibile and cd5IvaDovuta; that is why the setters of those inputs also
 * announce the derived names. Validation goes through the IDataErrorInfo indexer, which checks
 * IdAzienda, Esercizio and Mese and updates IsValid on each call. The remaining amounts and flags
 * are only held for whoever fills or reads the record.
 */
using Libreria;
using System;

using System.ComponentModel;
using System.Windows;

namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Implementing IDataErrorInfo lets a binding layer ask for a message per property through the
    /// indexer further down, and for an object-level message through Error.
    /// </summary>
    public class Liquidazioneiva : ZENRELORModel, IDataErrorInfo
    {

        /// <summary>
        /// Id is not among the fields the indexer checks, so an Id of 0 passes validation.
        /// </summary>
        private Int32 id;
        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;

                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// IdAzienda is an Int16, so it cannot exceed 32767. It is one of the three fields the
        /// indexer treats as required, with 0 counting as missing.
        /// </summary>
        private Int16 idazienda;
        public Int16 IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;


                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Esercizio starts at 0, which the indexer reports as a missing required value until a
        /// non-zero year is assigned.
        /// </summary>
        private Int32 esercizio;
        [CifreIntere(4)]
        public Int32 Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;


                OnPropertyChanged("Esercizio");
            }
        }

        private Int32 mese;
        [CifreIntere(2)]
        public Int32 Mese
        {
            get { return mese; }
            set
            {
                mese = value;


                OnPropertyChanged("Mese");
                // MeseDescrizione is derived from Mese, so its change is announced here as well.
                // Without this line a bound label would keep showing the previous month's name
                // after Mese changes.
                OnPropertyChanged("MeseDescrizione");
            }
        }

        /// <summary>
        /// Like most amounts in this class, this one is nullable and stays null until assigned, so
        /// null and 0 are distinct states for it.
        /// </summary>
        private decimal? variazioneimposta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VariazioneImposta
        {
            get { return variazioneimposta; }
            set
            {
                variazioneimposta = value;
                OnPropertyChanged("VariazioneImposta");
            }
        }

        private decimal? ivanonversata;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? IvaNonVersata
        {
            get { return ivanonversata; }
            set
            {
                ivanonversata = value;
                OnPropertyChanged("IvaNonVersata");
            }
        }

        private decimal? creditodebitoagenziaviaggi;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? CreditoDebitoAgenziaViaggi
        {
            get { return creditodebitoagenziaviaggi; }
            set
            {
                creditodebitoagenziaviaggi = value;
                OnPropertyChanged("CreditoDebitoAgenziaViaggi");
            }
        }

        private decimal? debitobeniusati;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? DebitoBeniUsati
        {
            get { return debitobeniusati; }
            set
            {
                debitobeniusati = value;
                OnPropertyChanged("DebitoBeniUsati");
            }
        }

        private decimal? creditobeniusati;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? CreditoBeniUsati
        {
            get { return creditobeniusati; }
            set
            {
                creditobeniusati = value;
                OnPropertyChanged("CreditoBeniUsati");
            }
        }

        private decimal? risultatoliquidazione;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? RisultatoLiquidazione
        {
            get { return risultatoliquidazione; }
            set
            {
                risultatoliquidazione = value;
                OnPropertyChanged("RisultatoLiquidazione");
            }
        }

        private decimal? interessiliquidazione;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? InteressiLiquidazione
        {
            get { return interessiliquidazione; }
            set
            {
                interessiliquidazione = value;
                OnPropertyChanged("InteressiLiquidazione");
            }
        }

        private decimal? creditodebitoperiodo;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? CreditoDebitoPeriodo
        {
            get { return creditodebitoperiodo; }
            set
            {
                creditodebitoperiodo = value;
                OnPropertyChanged("CreditoDebitoPeriodo");
            }
        }

        private decimal? importodaversare;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? ImportoDaVersare { get { return importodaversare; } set { importodaversare = value; OnPropertyChanged("ImportoDaVersare"); } }

        private decimal? importoversato;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? ImportoVersato { get { return importoversato; } set { importoversato = value; OnPropertyChanged("ImportoVersato"); } }

        /// <summary>
        /// swImportoNonVersato and swImportoVersato are two separate nullable flags, each with
        /// three states (null, true, false). No code in this class keeps them consistent with each
        /// other or with ImportoVersato.
        /// </summary>
        private Boolean? swimportononversato;
        public Boolean? swImportoNonVersato { get { return swimportononversato; } set { swimportononversato = value; OnPropertyChanged("swImportoNonVersato"); } }

        private decimal? cd11operazioniattive;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd11OperazioniAttive { get { return cd11operazioniattive; } set { cd11operazioniattive = value; OnPropertyChanged("cd11OperazioniAttive"); } }

        private decimal? cd12operazioniattivenonimponibili;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd12OperazioniAttiveNonImponibili { get { return cd12operazioniattivenonimponibili; } set { cd12operazioniattivenonimponibili = value; OnPropertyChanged("cd12OperazioniAttiveNonImponibili"); } }

        private decimal? cd13operazioniattiveesenti;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd13OperazioniAttiveEsenti { get { return cd13operazioniattiveesenti; } set { cd13operazioniattiveesenti = value; OnPropertyChanged("cd13OperazioniAttiveEsenti"); } }

        private decimal? cd14operazioniattivecessioniintra;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd14OperazioniAttiveCessioniIntra { get { return cd14operazioniattivecessioniintra; } set { cd14operazioniattivecessioniintra = value; OnPropertyChanged("cd14OperazioniAttiveCessioniIntra"); } }

        private decimal? cd15operazioniattivebenistrumentali;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd15OperazioniAttiveBeniStrumentali { get { return cd15operazioniattivebenistrumentali; } set { cd15operazioniattivebenistrumentali = value; OnPropertyChanged("cd15OperazioniAttiveBeniStrumentali"); } }

        private decimal? cd21operazionipassive;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd21OperazioniPassive { get { return cd21operazionipassive; } set { cd21operazionipassive = value; OnPropertyChanged("cd21OperazioniPassive"); } }

        private decimal? cd22operazionipassivenonimponibili;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd22OperazioniPassiveNonImponibili { get { return cd22operazionipassivenonimponibili; } set { cd22operazionipassivenonimponibili = value; OnPropertyChanged("cd22OperazioniPassiveNonImponibili"); } }

        private decimal? cd23operazionipassiveesenti;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd23OperazioniPassiveEsenti { get { return cd23operazionipassiveesenti; } set { cd23operazionipassiveesenti = value; OnPropertyChanged("cd23OperazioniPassiveEsenti"); } }

        private decimal? cd24operazionipassiveacquistiintra;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd24OperazioniPassiveAcquistiIntra { get { return cd24operazionipassiveacquistiintra; } set { cd24operazionipassiveacquistiintra = value; OnPropertyChanged("cd24OperazioniPassiveAcquistiIntra"); } }

        private decimal? cd25operazionipassivebenistrumentali;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd25OperazioniPassiveBeniStrumentali { get { return cd25operazionipassivebenistrumentali; } set { cd25operazionipassivebenistrumentali = value; OnPropertyChanged("cd25OperazioniPassiveBeniStrumentali"); } }

        private decimal? cd31oroargentoimponibile;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd31OroArgentoImponibile { get { return cd31oroargentoimponibile; } set { cd31oroargentoimponibile = value; OnPropertyChanged("cd31OroArgentoImponibile"); } }

        private decimal? cd32oroargentoimposta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd32OroArgentoImposta { get { return cd32oroargentoimposta; } set { cd32oroargentoimposta = value; OnPropertyChanged("cd32OroArgentoImposta"); } }

        private decimal? cd33rottamiimponibile;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd33RottamiImponibile { get { return cd33rottamiimponibile; } set { cd33rottamiimponibile = value; OnPropertyChanged("cd33RottamiImponibile"); } }

        private decimal? cd34rottamiimposta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd34RottamiImposta { get { return cd34rottamiimposta; } set { cd34rottamiimposta = value; OnPropertyChanged("cd34RottamiImposta"); } }

        /// <summary>
        /// Setting cd4IvaEsigibile also announces Cd6Debito and Cd6Credito, because both are
        /// recalculated from this value on every read. Without these extra notifications a bound
        /// view would keep showing stale results after an edit.
        /// </summary>
        private decimal? cd4ivaesigibile;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd4IvaEsigibile { get { return cd4ivaesigibile; } set { cd4ivaesigibile = value; OnPropertyChanged("cd4IvaEsigibile"); OnPropertyChanged("Cd6Debito"); OnPropertyChanged("Cd6Credito"); } }

        /// <summary>
        /// cd5IvaDovuta feeds both Cd6Debito and Cd6Credito just as cd4IvaEsigibile does, so their
        /// change notifications go out together with this one.
        /// </summary>
        private decimal? cd5ivadovuta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? cd5IvaDovuta { get { return cd5ivadovuta; } set { cd5ivadovuta = value; OnPropertyChanged("cd5IvaDovuta"); OnPropertyChanged("Cd6Debito"); OnPropertyChanged("Cd6Credito"); } }


        private decimal? creditorimborso;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? CreditoRimborso
        {
            get { return creditorimborso; }
            set
            {
                creditorimborso = value; OnPropertyChanged("CreditoRimborso");
            }
        }

        private bool? swcontabilitaseparata;
        public bool? swContabilitaSeparata
        {
            get { return swcontabilitaseparata; }
            set
            {
                swcontabilitaseparata = value; OnPropertyChanged("swContabilitaSeparata");
            }
        }

        private bool? swaderentegruppo;
        public bool? swAderenteGruppo
        {
            get { return swaderentegruppo; }
            set
            {
                swaderentegruppo = value;
                OnPropertyChanged("swAderenteGruppo");
            }
        }

        private bool? sweventieccezionali;
        public bool? swEventiEccezionali
        {
            get { return sweventieccezionali; }
            set
            {
                sweventieccezionali = value;
                OnPropertyChanged("swEventiEccezionali");
            }
        }

        /// <summary>
        /// IdStudio is not checked by the indexer, so 0 is accepted here as well.
        /// </summary>
        private Int32 idstudio;
        public Int32 IdStudio
        {
            get { return idstudio; }
            set
            {
                idstudio = value;
                OnPropertyChanged("IdStudio");
            }
        }

        private string impegnotrasmettere;
        [LunghezzaMax(1)]
        public string ImpegnoTrasmettere
        {
            get { return impegnotrasmettere; }
            set
            {
                impegnotrasmettere = value;
                OnPropertyChanged("ImpegnoTrasmettere");
            }
        }

        private DateTime? dataimpegno;
        public DateTime? DataImpegno
        {
            get { return dataimpegno; }
            set
            {
                dataimpegno = value;
                OnPropertyChanged("DataImpegno");
            }
        }

        private DateTime? datainvio;
        public DateTime? DataInvio
        {
            get { return datainvio; }
            set
            {
                datainvio = value;
                OnPropertyChanged("DataInvio");
            }
        }

        private Int32? numeroinvio;
        [CifreIntere(6)]
        public Int32? NumeroInvio
        {
            get { return numeroinvio; }
            set
            {
                numeroinvio = value;
                OnPropertyChanged("NumeroInvio");
            }
        }

        private bool? swmodellodefinitivo;
        public bool? swModelloDefinitivo
        {
            get { return swmodellodefinitivo; }
            set
            {
                swmodellodefinitivo = value;
                OnPropertyChanged("swModelloDefinitivo");
            }
        }

        /// <summary>
        /// Trimestre is nullable and stored independently of Mese. Nothing here derives one from
        /// the other or keeps the two consistent.
        /// </summary>
        private Int32? trimestre;
        [CifreIntere(2)]
        public Int32? Trimestre
        {
            get { return trimestre; }
            set
            {
                trimestre = value;
                OnPropertyChanged("Trimestre");
            }
        }

        private bool? swsubforniture;
        public bool? swSubforniture
        {
            get { return swsubforniture; }
            set
            {
                swsubforniture = value;
                OnPropertyChanged("swSubforniture");
            }
        }

        private Int32? eventieccezionali;
        [CifreIntere(1)]
        public Int32? EventiEccezionali
        {
            get { return eventieccezionali; }
            set
            {
                eventieccezionali = value;
                OnPropertyChanged("EventiEccezionali");
            }
        }

        private decimal? vp2operazioniattive;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP2OperazioniAttive
        {
            get { return vp2operazioniattive; }
            set
            {
                vp2operazioniattive = value;
                OnPropertyChanged("VP2OperazioniAttive");
            }
        }

        private decimal? vp3operazionipassive;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP3OperazioniPassive
        {
            get { return vp3operazionipassive; }
            set
            {
                vp3operazionipassive = value;
                OnPropertyChanged("VP3OperazioniPassive");
            }
        }

        private decimal? vp4ivaesigibile;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP4IvaEsigibile
        {
            get { return vp4ivaesigibile; }
            set
            {
                vp4ivaesigibile = value;
                OnPropertyChanged("VP4IvaEsigibile");
            }
        }



        private decimal? vp5ivadetratta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP5IvaDetratta
        {
            get { return vp5ivadetratta; }
            set
            {
                vp5ivadetratta = value;
                OnPropertyChanged("VP5IvaDetratta");
            }
        }



        private decimal? vp6ivadovuta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP6IvaDovuta
        {
            get { return vp6ivadovuta; }
            set
            {
                vp6ivadovuta = value;
                OnPropertyChanged("VP6IvaDovuta");
            }
        }



        private decimal? vp6ivacredito;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP6IvaCredito
        {
            get { return vp6ivacredito; }
            set
            {
                vp6ivacredito = value;
                OnPropertyChanged("VP6IvaCredito");
            }
        }



        private decimal? vp7debitoperiodoprecedente;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP7DebitoPeriodoPrecedente
        {
            get { return vp7debitoperiodoprecedente; }
            set
            {
                vp7debitoperiodoprecedente = value;
                OnPropertyChanged("VP7DebitoPeriodoPrecedente");
            }
        }



        private decimal? vp8creditoperiodoprecedente;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP8CreditoPeriodoPrecedente
        {
            get { return vp8creditoperiodoprecedente; }
            set
            {
                vp8creditoperiodoprecedente = value;
                OnPropertyChanged("VP8CreditoPeriodoPrecedente");
            }
        }



        private decimal? vp9creditoannoprecedente;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP9CreditoAnnoPrecedente
        {
            get { return vp9creditoannoprecedente; }
            set
            {
                vp9creditoannoprecedente = value;
                OnPropertyChanged("VP9CreditoAnnoPrecedente");
            }
        }



        private decimal? vp10versamentiautoue;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP10VersamentiAutoUE
        {
            get { return vp10versamentiautoue; }
            set
            {
                vp10versamentiautoue = value;
                OnPropertyChanged("VP10VersamentiAutoUE");
            }
        }



        private decimal? vp11creditiimposta;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP11CreditiImposta
        {
            get { return vp11creditiimposta; }
            set
            {
                vp11creditiimposta = value;
                OnPropertyChanged("VP11CreditiImposta");
            }
        }



        private decimal? vp12interessitrimestrali;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP12InteressiTrimestrali
        {
            get { return vp12interessitrimestrali; }
            set
            {
                vp12interessitrimestrali = value;
                OnPropertyChanged("VP12InteressiTrimestrali");
            }
        }



        private decimal? vp13accontodovuto;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP13AccontoDovuto
        {
            get { return vp13accontodovuto; }
            set
            {
                vp13accontodovuto = value;
                OnPropertyChanged("VP13AccontoDovuto");
            }
        }



        private decimal? vp14ivadaversare;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP14IvaDaVersare
        {
            get { return vp14ivadaversare; }
            set
            {
                vp14ivadaversare = value;
                OnPropertyChanged("VP14IvaDaVersare");
            }
        }



        private decimal? vp14ivaacredito;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? VP14IvaACredito
        {
            get { return vp14ivaacredito; }
            set
            {
                vp14ivaacredito = value;
                OnPropertyChanged("VP14IvaACredito");
            }
        }

        /// <summary>
        /// Error always returns null, so no object-level message is ever reported. All messages
        /// come per property from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// The binding layer calls this once per property name. Each call re-runs all three
        /// required-field checks, updates IsValid, and returns "Campo obbligatorio" only when the
        /// asked-for column is one of the failing ones.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that it reflects only this call's checks; any check
                // below that fails clears it again.
                IsValid = true;

                string messaggioerrore = "Campo obbligatorio";
                string messaggiodiritorno = null;

                // Every check runs regardless of which columnName was asked for, so IsValid covers
                // all three required fields while the returned text concerns only the requested
                // column. For example, with IdAzienda 5, Esercizio 0 and Mese 3, asking for "Mese"
                // returns null but still leaves IsValid false because of Esercizio.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda") messaggiodiritorno = messaggioerrore;
                }

                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") messaggiodiritorno = messaggioerrore;
                }

                // Mese is a plain Int32, so only 0 fails this check. Values such as 15 or -1 pass
                // here even though MeseDescrizione gives them an empty label.
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese") messaggiodiritorno = messaggioerrore;
                }

                // A null result means no error for the requested column. That includes every name
                // other than IdAzienda, Esercizio and Mese, since those are the only columns that
                // can receive the message.
                return messaggiodiritorno;
            }
        }


        /// <summary>
        /// MeseLiquidazione is independent of Mese. Changing it alters neither MeseDescrizione nor
        /// the required-field check, both of which read Mese only.
        /// </summary>
        private Int32? meseliquidazione;
        [CifreIntere(2)]
        public Int32? MeseLiquidazione
        {
            get { return meseliquidazione; }
            set
            {
                meseliquidazione = value;
                OnPropertyChanged("MeseLiquidazione");
            }
        }

        private bool? swoperazionistraordinarie;
        public bool? swOperazioniStraordinarie
        {
            get { return swoperazionistraordinarie; }
            set
            {
                swoperazionistraordinarie = value;
                OnPropertyChanged("swOperazioniStraordinarie");
            }
        }

        /// <summary>
        /// MetodoAcconto is a nullable Int32 with no range check in this class; any value or null
        /// is stored as given.
        /// </summary>
        private Int32? metodoacconto;
        [CifreIntere(1)]
        public Int32? MetodoAcconto
        {
            get { return metodoacconto; }
            set
            {
                metodoacconto = value;
                OnPropertyChanged("MetodoAcconto");
            }
        }

        private bool? swimportoversato;
        public bool? swImportoVersato
        {
            get { return swimportoversato; }
            set
            {
                swimportoversato = value;
                OnPropertyChanged("swImportoVersato");
            }
        }

        private string mesedescrizione;
        public string MeseDescrizione

        {

            get
            {
                // The getter rebuilds the label from Mese on every read and overwrites the backing
                // field. A value given to the setter is therefore not what a later read returns.
                mesedescrizione = string.Empty;
                // Values 1 to 12 map to month names, while 13 and 14 map to two extra labels. A
                // Mese of 0, a negative value, or anything above 14 matches no case and yields the
                // empty string. For example, Mese 13 gives "Finale" and Mese 14 gives
                // "Comunicazione IVA".
                switch (Mese)
                {
                    case 1:
                        mesedescrizione = "Gennaio";
                        break;
                    case 2:
                        mesedescrizione = "Febbraio";
                        break;
                    case 3:
                        mesedescrizione = "Marzo";
                        break;
                    case 4:
                        mesedescrizione = "Aprile";
                        break;
                    case 5:
                        mesedescrizione = "Maggio";
                        break;
                    case 6:
                        mesedescrizione = "Giugno";
                        break;
                    case 7:
                        mesedescrizione = "Luglio";
                        break;
                    case 8:
                        mesedescrizione = "Agosto";
                        break;
                    case 9:
                        mesedescrizione = "Settembre";
                        break;
                    case 10:
                        mesedescrizione = "Ottobre";
                        break;
                    case 11:
                        mesedescrizione = "Novembre";
                        break;
                    case 12:
                        mesedescrizione = "Dicembre";
                        break;
                    case 13:
                        mesedescrizione = "Finale";
                        break;
                    case 14:
                        mesedescrizione = "Comunicazione IVA";
                        break;
                }

                return mesedescrizione;
            }
            // Assigning only stores the text and notifies; at the next read the stored text is
            // replaced by the label derived from Mese. To change what is shown, change Mese.
            set
            {
                mesedescrizione = value;
                OnPropertyChanged("MeseDescrizione");
            }

        }

        /// <summary>
        /// Unlike most amounts in this class, this one and the following decimal amounts up to
        /// IvaNonVersataDebito are non-nullable. They read as 0 when never set, so a genuine 0
        /// cannot be told apart from a value that was never assigned.
        /// </summary>
        private decimal creditoivainiziale;
        public decimal CreditoIvaIniziale
        {
            get { return creditoivainiziale; }
            set
            {
                creditoivainiziale = value;
                OnPropertyChanged("CreditoIvaIniziale");
            }
        }


        private decimal creditiimposta;
        public decimal CreditiImposta
        {
            get { return creditiimposta; }
            set
            {
                creditiimposta = value;
                OnPropertyChanged("CreditiImposta");
            }
        }

        private decimal accontoversato;
        public decimal AccontoVersato
        {
            get { return accontoversato; }
            set
            {
                accontoversato = value;
                OnPropertyChanged("AccontoVersato");
            }
        }

        /// <summary>
        /// swNuovo is a nullable flag that is only stored and announced. No other member of this
        /// class reads it.
        /// </summary>
        private Boolean? swnuovo;
        public Boolean? swNuovo
        {
            get { return swnuovo; }
            set
            {
                swnuovo = value;
                OnPropertyChanged("swNuovo");
            }
        }

        private decimal variazioneimpostacredito;
        public decimal VariazioneImpostaCredito
        {
            get { return variazioneimpostacredito; }
            set
            {
                variazioneimpostacredito = value;
                OnPropertyChanged("VariazioneImpostaCredito");
            }
        }

        private decimal variazioneimpostadebito;
        public decimal VariazioneImpostaDebito
        {
            get { return variazioneimpostadebito; }
            set
            {
                variazioneimpostadebito = value; OnPropertyChanged("VariazioneImpostaDebito");
            }
        }

        private decimal ivanonversatacredito;
        public decimal IvaNonVersataCredito
        {
            get { return ivanonversatacredito; }
            set
            {
                ivanonversatacredito = value; OnPropertyChanged("IvaNonVersataCredito");
            }
        }

        private decimal ivanonversatadebito;
        public decimal IvaNonVersataDebito
        {
            get { return ivanonversatadebito; }
            set
            {
                ivanonversatadebito = value; OnPropertyChanged("IvaNonVersataDebito");
            }
        }

        /// <summary>
        /// CreditoUtilizzareF24 is a nullable amount with no link to CreditiImposta or
        /// CreditoIvaIniziale; each is set on its own.
        /// </summary>
        private decimal? creditoutilizzaref24;
        public decimal? CreditoUtilizzareF24
        {
            get { return creditoutilizzaref24; }
            set
            {
                creditoutilizzaref24 = value; OnPropertyChanged("CreditoUtilizzareF24");
            }
        }

        private decimal? cd6debito;
        /// <summary>
        /// Cd6Debito is derived on every read from cd4IvaEsigibile and cd5IvaDovuta after both are
        /// truncated to whole numbers. It has a value only when FunzioniNumeriche.Confronta returns
        /// 1 for that pair in that order.
        /// </summary>
        public decimal? Cd6Debito
        {
            get
            {
                // The field is reset on every read, so whatever the setter stored earlier is
                // discarded. The result depends only on the current cd4IvaEsigibile and
                // cd5IvaDovuta.
                cd6debito = default(decimal?);

                // The result is computed only when Confronta returns 1 for (cd4IvaEsigibile,
                // cd5IvaDovuta); for any other return value the property stays null. Cd6Credito
                // makes the same call with the arguments swapped.
                if (FunzioniNumeriche.Confronta(cd4IvaEsigibile, cd5IvaDovuta) == 1)
                {
                    // The (int) cast drops the fractional part, so 1000.40 becomes 1000. It throws
                    // OverflowException if the amount lies outside the Int32 range. An amount that
                    // IsNullOrZero accepts leaves cd6debito null here.
                    if (!FunzioniNumeriche.IsNullOrZero(cd4IvaEsigibile)) cd6debito = (int)cd4IvaEsigibile.Value;

                    // default(long?) is null, which converts to a null decimal?, so ivadetratta
                    // starts out null and stays null when cd5IvaDovuta is null or zero per
                    // IsNullOrZero.
                    decimal? ivadetratta = default(long?);

                    if (!FunzioniNumeriche.IsNullOrZero(cd5IvaDovuta)) ivadetratta = (int)cd5IvaDovuta.Value;

                    // Both operands are whole numbers at this point. With cd4IvaEsigibile 1000.40
                    // and cd5IvaDovuta 300.90, SottraiValore receives 1000 and then 300. Either
                    // operand may still be null when its source was null or zero.
                    cd6debito = FunzioniNumeriche.SottraiValore(cd6debito, ivadetratta);
                }

                return cd6debito;
            }
            // The setter stores and notifies, but the getter recomputes on the next read, so an
            // assigned value does not persist. To change the result, set cd4IvaEsigibile or
            // cd5IvaDovuta instead.
            set
            {
                cd6debito = value; OnPropertyChanged("Cd6Debito");
            }
        }

        private decimal? cd6credito;
        /// <summary>
        /// Cd6Credito mirrors Cd6Debito with the roles of the two inputs exchanged. It has a value
        /// only when Confronta returns 1 with cd5IvaDovuta first and cd4IvaEsigibile second.
        /// </summary>
        public decimal? Cd6Credito
        {
            get
            {
                // The field is reset on each read, so a previously assigned value never survives.
                // The result is built only from the current cd5IvaDovuta and cd4IvaEsigibile.
                cd6credito = default(decimal?);

                if (FunzioniNumeriche.Confronta(cd5IvaDovuta , cd4IvaEsigibile) == 1)
                {
                    // The same truncation as in Cd6Debito applies: cd5IvaDovuta 300.90 and
                    // cd4IvaEsigibile 1000.40 would become 300 and 1000. An amount beyond the
                    // Int32 range throws OverflowException.
                    if (!FunzioniNumeriche.IsNullOrZero(cd5IvaDovuta)) cd6credito = (int)cd5IvaDovuta.Value;

                    // default(long?) is null, so ivaesigibile stays null unless cd4IvaEsigibile
                    // passes the IsNullOrZero check below.
                    decimal? ivaesigibile = default(long?);

                    if (!FunzioniNumeriche.IsNullOrZero(cd4IvaEsigibile)) ivaesigibile = (int)cd4IvaEsigibile.Value;

                    // SottraiValore receives the truncated cd5IvaDovuta first and the truncated
                    // cd4IvaEsigibile second. A source that was null or zero is passed as null.
                    cd6credito = FunzioniNumeriche.SottraiValore(cd6credito , ivaesigibile);
                }

                return cd6credito;
            }
            // As with Cd6Debito, the stored value is overwritten at the next read; only
            // cd4IvaEsigibile and cd5IvaDovuta determine what a read returns.
            set
            {
                cd6credito = value; OnPropertyChanged("Cd6Credito");
            }
        }


        /// <summary>
        /// RisultatoFinale is only stored here. No other member of this class computes it from the
        /// amounts above.
        /// </summary>
        private decimal? risultatofinale;
        public decimal? RisultatoFinale
        {
            get { return risultatofinale; }
            set
            {
                risultatofinale = value; OnPropertyChanged("RisultatoFinale");
            }
        }

        /// <summary>
        /// VP2Calcolato, VP2Differenza, VP3Calcolato and VP3Differenza are plain stored values with
        /// no link here to VP2OperazioniAttive or VP3OperazioniPassive. Nothing in this class fills
        /// them, so they hold whatever the caller assigns.
        /// </summary>
        private decimal? vp2calcolato;
        public decimal? VP2Calcolato
        {
            get { return vp2calcolato; }
            set
            {
                vp2calcolato = value; OnPropertyChanged("VP2Calcolato");
            }
        }

        private decimal? vp2differenza;
        public decimal? VP2Differenza
        {
            get { return vp2differenza; }
            set
            {
                vp2differenza = value; OnPropertyChanged("VP2Differenza");
            }
        }

        private decimal? vp3calcolato;
        public decimal? VP3Calcolato
        {
            get { return vp3calcolato; }
            set
            {
                vp3calcolato = value; OnPropertyChanged("VP3Calcolato");
            }
        }

        private decimal? vp3differenza;
        public decimal? VP3Differenza
        {
            get { return vp3differenza; }
            set
            {
                vp3differenza = value; OnPropertyChanged("VP3Differenza");
            }
        }

    }
}
