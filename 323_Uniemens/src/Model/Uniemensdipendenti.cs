using System;
using System.Collections.ObjectModel;
using Libreria;

namespace Uniemens.Model
{
    /// <summary>
    /// One employee's monthly record for the contribution return. Each property setter stores the
    /// value and then raises OnPropertyChanged with the property's own name, so bound screens
    /// refresh. The attributes above the properties carry the length and digit limits that
    /// validation checks. OnPropertyChanged is inherited through UniemensdipendentiAgg.
    /// </summary>
    public class Uniemensdipendenti : UniemensdipendentiAgg
    {
        // Informazioni generali
        private int id;                                       //Id
        private int idaziendeenti;                            // Id dell’azienda o ente elaborante del Mod.UniEmens. Le possibili e corrette 

        private Int16 anno;                                    // Anno di riferimento del dato contenuto nel deposito

        private byte mese;                                     // Mese di riferimento del dato contenuto nel deposito

        private string qualifica1;                            // Codice della qualifica di appartenenza

        private string qualifica2;                            // Codice della qualifica di appartenenza

        private string qualifica3;                            // Codice della qualifica di appartenenza

        private string qualificacompleta;                     //Qualifica completa 1-2-3

        private string tipocontribuzione;                     // Tipologia che unita al campo causale di versamento individua l’aliquota 

        private DateTime? dataassunzione;                     // Ultima data di assunzione

        private string tipoassunzione;                        // Tipologia dell’ultima assunzione

        private DateTime? datacessazione;                     // Ultima data di cessazione

        private string tipocessazione;                        // Tipologia dell’ultima Cessazione

        private string tiporapporto;                          // Tipologia dell’ultimo Rapporto

        private string cittadinanza;                          // Codice cittadinanza del lavoratore. E’ previsto 

        private Int16? orariocontrattuale;                    // Orario contrattuale 

        private int? imponibile;                              // Valore dell’imponibile previdenziale

        private int? accantonamento3112;                      // Accantonamento al 31/12 per retribuzioni differite

        private byte? giorniretribuiti;                       // Giorni per i quali sono dovute al lavoratore retribuzioni o paghe e per i

        private Int16? settimaneutili;                        // Numero di settimane per le quali è dovuta la retribuzione o la paga al lavoratore

        private string assegnitabella;

        private byte? assegninucleo;

        private Int32? assegnilivello;

        private string codiceattivita;

        private Int16? aliquota;

        private DateTime? datadal;                             //data dal

        private DateTime? dataal;

        private DateTime? preavvisodatadal;

        private DateTime? preavvisodataal;

        private decimal? preavvisoimponibile;

        private byte? preavvisonumerosettimane;

        private decimal? bonusimporto;

        private byte? settimana1;

        private string tipocopertura1;

        private byte? settimana2;

        private string tipocopertura2;

        private byte? settimana3;

        private string tipocopertura3;

        private byte? settimana4;

        private string tipocopertura4;

        private byte? settimana5;

        private string tipocopertura5;

        private byte? settimana6;

        private DateTime? bonusdatadecorrenza;

        private string tipocopertura6;

        private Int32? pmretribmedia;

        private string tfrgestione;                                     // Gestione del TFR

        private decimal? tfrimponibile;                                 // Totale imponibile riferito al TFR

        private decimal? tfrquotatesoreria;                             // Totale contributi versati alla Tesoreria INPS 

        private decimal? tfrquotapregressa;                             // Quota di TFR maturata al 31/12/06 

        private decimal? tfrrecuperosaldo;                              // TFR accantonamento e rivalutazione accantonamento 

        private decimal? tfrrecuperoanticipazioni;                      // Contributi TFR da recuperare per anticipazioni o trasferimenti

        private decimal? tfraccantonamento;                             // Accantonamento dell’indennità di preavviso, TFR (escluso TFR rivalutaz.)

        private decimal? tfrfondo;                                      // Contributi TFR da destinare al Fondo di Tesoreria

        private decimal? tfrrecuperocontribuzione;                      // Contributi TFR a recupero o conguaglio

        private decimal? tfrrivalutazione;                              // Contributi TFR di rivalutazione accantonamento 

        private decimal? tfrimpostasostitutiva;                         // Valore dell’imposta sostitutiva TFR

        private string tfrtiposcelta;                                   // Tipo della scelta del lavoratore relativamente destinazione del TFR

        private DateTime? tfrdatascelta;                                // Data nella quale il lavoratore ha manifestato la scelta

        private string tfriscrizioneprevidenzaobbl;                     // Denominazione della forma di previdenza 

        private string tfriscrizioneprevidenzacompl;                    // Identificativo fondo per conferimento forzoso TFR o Fondi Pensione

        private string tfrfondotesoreria;                               // Codice del fondo pensione di tesoreria cui le imprese sono obbligate a

        private DateTime? tfrfondodataadesione;                         // Data di adesione

        private Int32? tfrfondoformaprevidenzacompl;                    // Forma pensionistica cui i lavoratori hanno aderito su decisione

        private string tfrfondotipoquotaprevcompl;                      //Il campo assume

        private decimal? tfrfondomisurapercprevcompl;                   //Misura percentuale tipo di quota del TFR 

        private Int32? retribuzioneteorica;

        private string tfrpregressoannomese;

        private string tipolavoratorestatistico;                        // Codice statistico con il quale classificare il lavoratore in k appresidale

        // Contributi
        private decimal? contributo;                                        //Totale contributi denuncaiti 

        private decimal? contributofondo;                                   // Nel presente record andranno riportati gli aumenti differenziali

        private decimal? contributofondosostitutivo;

        private decimal? contraggiuntivaimponibile;

        private decimal? contraggiuntivacorrente;

        private decimal? contraggiuntivaregolariz;

        private decimal? contraggiuntivarecregolariz;

        private decimal? malattiaindennita;                                // Ammontare della retribuzione del lavoratore soggetta alla

        private decimal? malattiaindennita8788;                            // Ammontare indennità giornaliera di malattia a carico del lavoratore

        private decimal? maternitaindennita1fascia;

        private decimal? maternitaindennita2fascia;

        private decimal? maternitaindennitacongedopar;

        private decimal? maternitaindennitaallattamento;

        private decimal? anfassegnicorrenti;                                //Nel presente record andranno riportati gli importi, relativi all’azienda che dovrà 

        private decimal? anft4imponibile;

        private decimal? anft4contributo;

        private decimal? cigindennitaordinaria;                             // Importo dell’indennità di cassa integrazione guadagni ordinaria

        private decimal? cigindennitastraordinaria;                         // Importo dell’indennità di cassa integrazione guadagni straordinaria

        private string cigsdatistatcausale;                             // Codice relativo alla causale del provv. di autorizzazione

        private decimal? cigsdatistatnumeroore;                         // Numero delle ore utilizzate per l'integrazione salariale

        private decimal? cigsdatistatimponibile;                        // Ammontare della retribuzione persa per ore di CIGO o CIGS

        private decimal? lavpensionatoquotafpld;                        // Ammontare quota C della contribuzione denunciata per il periodo

        private decimal? lavpensionatorimborso;                         // Importo rimborsato al lavoratore per contribuzione supero massimale

        private string lavdivabilecodiceregione;                        // Codice della regione per i lavoratori socialmente utili.

        private decimal? lavdivabileimportocorrente;                    // Importo corrente dell'integrazione salariale spettante ai

        private decimal? lavdivabileimportoarretrato;                   // Importo arretrato dell'integrazione salariale spettante ai lavoratori socialmente utili.

        private string lavdivabilecausalestatistica;                    // Codice relativo alla motivazione per la quale viene erogata l'integrazione

        private Int32? contribuitegiorniore;                            // Numero di ore o giorni o settimane o mesi per le quali al lavoratore spetta la retribuzione o la paga (esclude i casi di contribuzione obbligatoria figurativa), soggetta ai contributi di previdenza e assistenza

        private Boolean? swrispettominimale;                            // se rispetto dei minimali contributivi
        private string matricolaprovenienza;

        private string altraassicurazione;                              // Altra assicurazione (c/o Regione Sicilia, ex Circoscriz. Fer. Est.)

        private Boolean? swforzaturaimponibilezero;

        private byte? unitaoperativa;


        private string tipopaga;                                        // Codice che identifica la modalità di retribuzione del lavoratore (settimanale, quindicinale, mensile)

        private byte? divisoreorariocontrattuale;                       // Numero di ore retribuite comprese nella retribuzione fissa per le quali la paga si intende divisa in parti uguali.

        private decimal? orelavorabili;                                 // Orario contrattuale settimanale

        private string incentivotipo;                                   // Codice indicativo del tipo di incentivo di cui il lavoratore 

        private string incentivocodiceente;

        private decimal? incentivoimporto;                              // Importo dell’incentivo in corso al momento della trasformazione

        private decimal? incentivoarretrati;                            // Importo arretrato di quanto effettivamente erogato e/o accertato in qualsiasi

        private ObservableCollection<Uniemenstag> uniemenstag;
        private ObservableCollection<Uniemensautorizcig> uniemensautorizcig;
        private int? sindacalistaimponibile;
        private decimal? sindacalistacontributo;
        private DateTime? sindacalistadal;
        private DateTime? sindacalistaal;
        private Int16? preavvisonumerosettimaneutili;
        private Int32? pmretribuzionefissa;
        private Int32? pmretribuzionevariabile;
        private Int32? pmretribuzionestraordinaria;
        private string pmcontrattoindividualeaziendale;
        private byte? pmgiornosbarco;
        private Boolean? swregimepost95;
        private Int16? giorniutili;
        private Int16? percparttimemese;
        private decimal? enpalseccedenzamassimaleimponibile;
        private decimal? enpalseccedenzamassimalecontributi;
        private decimal? enpalseccedenzamassimalesolidarieta;
        private decimal? enpalseccedenzamassimale2imponibile;
        private decimal? enpalseccedenzamassimale2contributi;
        private string enpalstiporapportolavoro;
        private string enpalscodicequalifica;
        private decimal? tfrquotaquir;
        private Int16? orariogiornalieromediocontrattuale;
        private string tipoapplcongedoparore;
        private string incentivotipo2;
        private string incentivocodiceente2;
        private decimal? incentivoimporto2;
        private decimal? incentivoarretrati2;
        private Int32? imponibileeccmass;
        private decimal? contributoeccmass;
        private byte? unitaproduttiva;
        private Int32? aumentoretributivocigs;
        private string qualprof;

        private string tiporetrmal;
        private string incentivotipo3;
        private string incentivocodiceente3;
        private decimal? incentivoimporto3;
        private decimal? incentivoarretrati3;
        private DateTime? preavvisodatadal2;
        private DateTime? preavvisodataal2;
        private decimal? preavvisoimponibile2;
        private byte? preavvisonumerosettimane2;
        private Int16? preavvisonumerosettimaneutili2;
        private ObservableCollection<Uniemensinfoagg> infoagg;

        // Informazioni generali
        public int Id
        {
            get => id;
            set
            {
                // The field is assigned before the event is raised, so listeners that read the
                // property see the new value. The event fires on every assignment, even when the
                // value is unchanged.
                id = value;
                // The string passed to OnPropertyChanged must match the property name exactly. If
                // a property is renamed and bridator string is not, bindings stop refreshing without
                // any error. The same applies to every setter in this class.
                OnPropertyChanged("Id");
            }
        } //Chiave

        public int IdAziendeEnti
        {
            get => idaziendeenti;
            set
            {
                idaziendeenti = value;
                OnPropertyChanged("IdAziendeEnti");
            }
        } // Id dell’azienda o ente elaborante del Mod.UniEmens. Le possibili e corrette 

        /// <summary>
        /// Four integer digits allow at most 9999, which fits in Int16 (maximum 32767).
        /// </summary>
        [CifreIntere(4)]
        public Int16 Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        } // Anno di riferimento del dato contenuto nel deposito

        /// <summary>
        /// The limit is on digit count, not on the month range. Two digits allow up to 99, and the
        /// byte type alone would allow up to 255.
        /// </summary>
        [CifreIntere(2)]
        public byte Mese
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        } // Mese di riferimento del dato contenuto nel deposito

        /// <summary>
        /// Qualifica1, Qualifica2 and Qualifica3 each allow one character. They are the inputs to
        /// QualificaCompleta, so a longer limit here would also lengthen the joined value.
        /// </summary>
        [LunghezzaMax(1), ToUpper(true)]
        public string Qualifica1
        {
            get => qualifica1;
            set
            {
                qualifica1 = value;
                OnPropertyChanged("Qualifica1");
            }
        } // Codice della qualifica di appartenenza

        [LunghezzaMax(1), ToUpper(true)]
        public string Qualifica2
        {
            get => qualifica2;
            set
            {
                qualifica2 = value;
                OnPropertyChanged("Qualifica2");
            }
        } // Codice della qualifica di appartenenza

        [LunghezzaMax(1), ToUpper(true)]
        public string Qualifica3
        {
            get => qualifica3;
            set
            {
                qualifica3 = value;
                OnPropertyChanged("Qualifica3");
            }
        } // Codice della qualifica di appartenenza

        /// <summary>
        /// This property has no length attribute. Bridator length follows from the parts: three
        /// one-character codes plus two hyphens give at most 5 characters.
        /// </summary>
        public string QualificaCompleta
        {
            // The value is always rebuilt from the three qualification codes joined by hyphens.
            // For example, "1", "2" and "F" give "1-2-F". A null part becomes an empty segment, so
            // three nulls give "--".
            get => qualifica1 + "-" + qualifica2 + "-" + qualifica3;
            // The assigned value goes into qualificacompleta, but the getter above reads only the
            // three codes.
            set
            {
                qualificacompleta = value;
                OnPropertyChanged("QualificaCompleta");
            }
        }

        [LunghezzaMax(2)]
        public string TipoContribuzione
        {
            get => tipocontribuzione;
            set
            {
                tipocontribuzione = value;
                OnPropertyChanged("TipoContribuzione");
            }
        } // Tipologia che unita al campo causale di versamento individua l’aliquota 

        public DateTime? DataAssunzione
        {
            get => dataassunzione;
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }  // Ultima data di assunzione

        [LunghezzaMax(2)]
        public string TipoAssunzione
        {
            get => tipoassunzione;
            set
            {
                tipoassunzione = value;
                OnPropertyChanged("TipoAssunzione");
            }
        } // Tipologia dell’ultima assunzione

        public DateTime? DataCessazione
        {
            get => datacessazione;
            set
            {
                datacessazione = value;
                OnPropertyChanged("DataCessazione");
            }
        } // Ultima data di cessazione

        [LunghezzaMax(2)]
        public string TipoCessazione
        {
            get => tipocessazione;
            set
            {
                tipocessazione = value;
                OnPropertyChanged("TipoCessazione");
            }
        } // Tipologia dell’ultima Cessazione

        [LunghezzaMax(2), ToUpper(true)]
        public string TipoRapporto
        {
            get => tiporapporto;
            set
            {
                tiporapporto = value;
                OnPropertyChanged("TipoRapporto");
            }
        } // Tipologia dell’ultimo Rapporto

        [LunghezzaMax(3), ToUpper(true)]
        public string Cittadinanza
        {
            get => cittadinanza;
            set
            {
                cittadinanza = value;
                OnPropertyChanged("Cittadinanza");
            }
        } // Codice cittadinanza del lavoratore. E’ previsto 

        /// <summary>
        /// Four integer digits on an Int16 allow at most 9999.
        /// </summary>
        [CifreIntere(4)]
        public Int16? OrarioContrattuale
        {
            get => orariocontrattuale;
            set
            {
                orariocontrattuale = value;
                OnPropertyChanged("OrarioContrattuale");
            }
        } // Orario contrattuale 

        /// <summary>
        /// The amount is an int, so it holds whole units only. A fractional amount must be rounded
        /// before it is stored here. This property has no digit attribute.
        /// </summary>
        public int? Imponibile
        {
            get => imponibile;
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        } // Valore dell’imponibile previdenziale

        /// <summary>
        /// The amount is an int with no digit attribute, so only the int range limits it.
        /// </summary>
        public int? Accantonamento3112
        {
            get => accantonamento3112;
            set
            {
                accantonamento3112 = value;
                OnPropertyChanged("Accantonamento3112");
            }
        } // Accantonamento al 31/12 per retribuzioni differite

        /// <summary>
        /// A byte allows 0 to 255. Null means the value was not given, which is not the same as
        /// zero.
        /// </summary>
        public byte? GiorniRetribuiti
        {
            get => giorniretribuiti;
            set
            {
                giorniretribuiti = value;
                OnPropertyChanged("GiorniRetribuiti");
            }
        } // Giorni per i quali sono dovute al lavoratore retribuzioni o paghe e per i

        public Int16? SettimaneUtili
        {
            get => settimaneutili;
            set
            {
                settimaneutili = value;
                OnPropertyChanged("SettimaneUtili");
            }
        } // Numero di settimane per le quali è dovuta la retribuzione o la paga al lavoratore

        [LunghezzaMax(3), ToUpper(true)]
        public string AssegniTabella
        {
            get => assegnitabella;
            set
            {
                assegnitabella = value;
                OnPropertyChanged("AssegniTabella");
            }
        }

        /// <summary>
        /// One integer digit limits the value to 0 to 9.
        /// </summary>
        [CifreIntere(1)]
        public byte? AssegniNucleo
        {
            get => assegninucleo;
            set
            {
                assegninucleo = value;
                OnPropertyChanged("AssegniNucleo");
            }
        }

        /// <summary>
        /// Three integer digits allow at most 999, although the type is Int32.
        /// </summary>
        [CifreIntere(3)]
        public Int32? AssegniLivello
        {
            get => assegnilivello;
            set
            {
                assegnilivello = value;
                OnPropertyChanged("AssegniLivello");
            }
        }

        [LunghezzaMax(2), ToUpper(true)]
        public string CodiceAttivita
        {
            get => codiceattivita;
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        public Int16? Aliquota
        {
            get => aliquota;
            set
            {
                aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }

        public DateTime? DataDal
        {
            get => datadal;
            set
            {
                datadal = value;
                OnPropertyChanged("DataDal");
            }
        }//data dal

        public DateTime? DataAl
        {
            get => dataal;
            set
            {
                dataal = value;
                OnPropertyChanged("DataAl");
            }
        }

        public DateTime? PreavvisoDataDal
        {
            get => preavvisodatadal;
            set
            {
                preavvisodatadal = value;
                OnPropertyChanged("PreavvisoDataDal");
            }
        }

        public DateTime? PreavvisoDataAl
        {
            get => preavvisodataal;
            set
            {
                preavvisodataal = value;
                OnPropertyChanged("PreavvisoDataAl");
            }
        }

        /// <summary>
        /// Five integer and two decimal digits allow at most 99999.99. The same pair of limits
        /// appears on most decimal amounts below.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? PreavvisoImponibile
        {
            get => preavvisoimponibile;
            set
            {
                preavvisoimponibile = value;
                OnPropertyChanged("PreavvisoImponibile");
            }
        }

        /// <summary>
        /// Two integer digits cap the week count at 99, below the byte maximum of 255.
        /// </summary>
        [CifreIntere(2)]

        public byte? PreavvisoNumeroSettimane
        {
            get => preavvisonumerosettimane;
            set
            {
                preavvisonumerosettimane = value;
                OnPropertyChanged("PreavvisoNumeroSettimane");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? BonusImporto
        {
            get => bonusimporto;
            set
            {
                bonusimporto = value;
                OnPropertyChanged("BonusImporto");
            }
        }

        /// <summary>
        /// Settimana1 to Settimana6 each pair with a TipoCopertura of the same number. Both
        /// properties carry two-digit and one-character limits.
        /// </summary>
        [CifreIntere(2)]
        public byte? Settimana1
        {
            get => settimana1;
            set
            {
                settimana1 = value;
                OnPropertyChanged("Settimana1");
            }
        }

        /// <summary>
        /// One character, marked for upper case like the other coverage types.
        /// </summary>
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura1
        {
            get => tipocopertura1;
            set
            {
                tipocopertura1 = value;
                OnPropertyChanged("TipoCopertura1");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana2
        {
            get => settimana2;
            set
            {
                settimana2 = value;
                OnPropertyChanged("Settimana2");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura2
        {
            get => tipocopertura2;
            set
            {
                tipocopertura2 = value;
                OnPropertyChanged("TipoCopertura2");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana3
        {
            get => settimana3;
            set
            {
                settimana3 = value;
                OnPropertyChanged("Settimana3");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura3
        {
            get => tipocopertura3;
            set
            {
                tipocopertura3 = value;
                OnPropertyChanged("TipoCopertura3");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana4
        {
            get => settimana4;
            set
            {
                settimana4 = value;
                OnPropertyChanged("Settimana4");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura4
        {
            get => tipocopertura4;
            set
            {
                tipocopertura4 = value;
                OnPropertyChanged("TipoCopertura4");
            }
        }

        [CifreIntere(2)]
        public byte? Settimana5
        {
            get => settimana5;
            set
            {
                settimana5 = value;
                OnPropertyChanged("Settimana5");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura5
        {
            get => tipocopertura5;
            set
            {
                tipocopertura5 = value;
                OnPropertyChanged("TipoCopertura5");
            }
        }

        /// <summary>
        /// Settimana6 pairs with TipoCopertura6, which is declared below BonusDataDecorrenza rather
        /// than next to it.
        /// </summary>
        [CifreIntere(2)]
        public byte? Settimana6
        {
            get => settimana6;
            set
            {
                settimana6 = value;
                OnPropertyChanged("Settimana6");
            }
        }

        public DateTime? BonusDataDecorrenza
        {
            get => bonusdatadecorrenza;
            set
            {
                bonusdatadecorrenza = value;
                OnPropertyChanged("BonusDataDecorrenza");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura6
        {
            get => tipocopertura6;
            set
            {
                tipocopertura6 = value;
                OnPropertyChanged("TipoCopertura6");
            }
        }

        /// <summary>
        /// Six integer digits allow at most 999999. The PM retribution fields below share this
        /// limit.
        /// </summary>
        [CifreIntere(6)]
        public Int32? PMRetribmedia
        {
            get => pmretribmedia;
            set
            {
                pmretribmedia = value;
                OnPropertyChanged("PMRetribmedia");
            }
        }

        [LunghezzaMax(1)]
        public string TFRGestione
        {
            get => tfrgestione;
            set
            {
                tfrgestione = value;
                OnPropertyChanged("TFRGestione");
            }
        }  // Gestione del TFR

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRImponibile
        {
            get => tfrimponibile;
            set
            {
                tfrimponibile = value;
                OnPropertyChanged("TFRImponibile");
            }
        }  // Totale imponibile riferito al TFR

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRQuotaTesoreria
        {
            get => tfrquotatesoreria;
            set
            {
                tfrquotatesoreria = value;
                OnPropertyChanged("TFRQuotaTesoreria");
            }
        }  // Totale contributi versati alla Tesoreria INPS 

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRQuotaPregressa
        {
            get => tfrquotapregressa;
            set
            {
                tfrquotapregressa = value;
                OnPropertyChanged("TFRQuotaPregressa");
            }
        }  // Quota di TFR maturata al 31/12/06 

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoSaldo
        {
            get => tfrrecuperosaldo;
            set
            {
                tfrrecuperosaldo = value;
                OnPropertyChanged("TFRRecuperoSaldo");
            }
        }  // TFR accantonamento e rivalutazione accantonamento 

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoAnticipazioni
        {
            get => tfrrecuperoanticipazioni;
            set
            {
                tfrrecuperoanticipazioni = value;
                OnPropertyChanged("TFRRecuperoAnticipazioni");
            }
        } // Contributi TFR da recuperare per anticipazioni o trasferimenti

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRAccantonamento
        {
            get => tfraccantonamento;
            set
            {
                tfraccantonamento = value;
                OnPropertyChanged("TFRAccantonamento");
            }
        } // Accantonamento dell’indennità di preavviso, TFR (escluso TFR rivalutaz.)

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRFondo
        {
            get => tfrfondo;
            set
            {
                tfrfondo = value;
                OnPropertyChanged("TFRFondo");
            }
        } // Contributi TFR da destinare al Fondo di Tesoreria

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoContribuzione
        {
            get => tfrrecuperocontribuzione;
            set
            {
                tfrrecuperocontribuzione = value;
                OnPropertyChanged("TFRRecuperoContribuzione");
            }
        }  // Contributi TFR a recupero o conguaglio

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRivalutazione
        {
            get => tfrrivalutazione;
            set
            {
                tfrrivalutazione = value;
                OnPropertyChanged("TFRRivalutazione");
            }
        }  // Contributi TFR di rivalutazione accantonamento 

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRImpostaSostitutiva
        {
            get => tfrimpostasostitutiva;
            set
            {
                tfrimpostasostitutiva = value;
                OnPropertyChanged("TFRImpostaSostitutiva");
            }
        }  // Valore dell’imposta sostitutiva TFR

        [LunghezzaMax(2)]
        public string TFRTipoScelta
        {
            get => tfrtiposcelta;
            set
            {
                tfrtiposcelta = value;
                OnPropertyChanged("TFRTipoScelta");
            }
        }  // Tipo della scelta del lavoratore relativamente destinazione del TFR

        public DateTime? TFRDataScelta
        {
            get => tfrdatascelta;
            set
            {
                tfrdatascelta = value;
                OnPropertyChanged("TFRDataScelta");
            }
        }  // Data nella quale il lavoratore ha manifestato la scelta

        [LunghezzaMax(3), ToUpper(true)]
        public string TFRIscrizionePrevidenzaObbl
        {
            get => tfriscrizioneprevidenzaobbl;
            set
            {
                tfriscrizioneprevidenzaobbl = value;
                OnPropertyChanged("TFRIscrizionePrevidenzaObbl");
            }
        }  // Denominazione della forma di previdenza 

        [LunghezzaMax(2), ToUpper(true)]
        public string TFRIscrizionePrevidenzaCompl
        {
            get => tfriscrizioneprevidenzacompl;
            set
            {
                tfriscrizioneprevidenzacompl = value;
                OnPropertyChanged("TFRIscrizionePrevidenzaCompl");
            }
        }  // Identificativo fondo per conferimento forzoso TFR o Fondi Pensione

        [LunghezzaMax(2), ToUpper(true)]
        public string TFRFondoTesoreria
        {
            get => tfrfondotesoreria;
            set
            {
                tfrfondotesoreria = value;
                OnPropertyChanged("TFRFondoTesoreria");
            }
        }  // Codice del fondo pensione di tesoreria cui le imprese sono obbligate a

        public DateTime? TFRFondoDataAdesione
        {
            get => tfrfondodataadesione;
            set
            {
                tfrfondodataadesione = value;
                OnPropertyChanged("TFRFondoDataAdesione");
            }
        }  // Data di adesione

        /// <summary>
        /// Five integer digits allow at most 99999 on an Int32.
        /// </summary>
        [CifreIntere(5)]
        public Int32? TFRFondoFormaPrevidenzaCompl
        {
            get => tfrfondoformaprevidenzacompl;
            set
            {
                tfrfondoformaprevidenzacompl = value;
                OnPropertyChanged("TFRFondoFormaPrevidenzaCompl");
            }
        }  // Forma pensionistica cui i lavoratori hanno aderito su decisione

        [LunghezzaMax(4), ToUpper(true)]
        public string TFRFondoTipoQuotaPrevCompl
        {
            get => tfrfondotipoquotaprevcompl;
            set
            {
                tfrfondotipoquotaprevcompl = value;
                OnPropertyChanged("TFRFondoTipoQuotaPrevCompl");
            }
        }  //Il campo assume

        /// <summary>
        /// The percentage uses the same 5 and 2 digit limits as the amounts, so values up to
        /// 99999.99 pass the digit check.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRFondoMisuraPercPrevCompl
        {
            get => tfrfondomisurapercprevcompl;
            set
            {
                tfrfondomisurapercprevcompl = value;
                OnPropertyChanged("TFRFondoMisuraPercPrevCompl");
            }
        }  //Misura percentuale tipo di quota del TFR 

        /// <summary>
        /// Five integer digits allow at most 99999.
        /// </summary>
        [CifreIntere(5)]
        public Int32? RetribuzioneTeorica
        {
            get => retribuzioneteorica;
            set
            {
                retribuzioneteorica = value;
                OnPropertyChanged("RetribuzioneTeorica");
            }
        }

        /// <summary>
        /// Six characters at most. The name suggests a year-and-month code, but only the length is
        /// checked here.
        /// </summary>
        [LunghezzaMax(6)]
        public string TFRPregressoAnnoMese
        {
            get => tfrpregressoannomese;
            set
            {
                tfrpregressoannomese = value;
                OnPropertyChanged("TFRPregressoAnnoMese");
            }
        }

        [LunghezzaMax(4), ToUpper(true)]
        public string TipoLavoratoreStatistico
        {
            get => tipolavoratorestatistico;
            set
            {
                tipolavoratorestatistico = value;
                OnPropertyChanged("TipoLavoratoreStatistico");
            }
        }  // Codice statistico con il quale classificare il lavoratore in k appresidale

        // Contributi
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Contributo
        {
            get => contributo;
            set
            {
                contributo = value;
                OnPropertyChanged("Contributo");
            }
        }  //Totale contributi denuncaiti 

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoFondo
        {
            get => contributofondo;
            set
            {
                contributofondo = value;
                OnPropertyChanged("ContributoFondo");
            }
        }  // Nel presente record andranno riportati gli aumenti differenziali

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoFondoSostitutivo
        {
            get => contributofondosostitutivo;
            set
            {
                contributofondosostitutivo = value;
                OnPropertyChanged("ContributoFondoSostitutivo");
            }
        }

        /// <summary>
        /// This amount allows six integer digits (up to 999999.99), one more than the other
        /// contribution amounts.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContrAggiuntivaImponibile
        {
            get => contraggiuntivaimponibile;
            set
            {
                contraggiuntivaimponibile = value;
                OnPropertyChanged("ContrAggiuntivaImponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContrAggiuntivaCorrente
        {
            get => contraggiuntivacorrente;
            set
            {
                contraggiuntivacorrente = value;
                OnPropertyChanged("ContrAggiuntivaCorrente");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContrAggiuntivaRegolariz
        {
            get => contraggiuntivaregolariz;
            set
            {
                contraggiuntivaregolariz = value;
                OnPropertyChanged("ContrAggiuntivaRegolariz");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContrAggiuntivaRecRegolariz
        {
            get => contraggiuntivarecregolariz;
            set
            {
                contraggiuntivarecregolariz = value;
                OnPropertyChanged("ContrAggiuntivaRecRegolariz");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MalattiaIndennita
        {
            get => malattiaindennita;
            set
            {
                malattiaindennita = value;
                OnPropertyChanged("MalattiaIndennita");
            }
        }     // Ammontare della retribuzione del lavoratore soggetta alla

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MalattiaIndennita8788
        {
            get => malattiaindennita8788;
            set
            {
                malattiaindennita8788 = value;
                OnPropertyChanged("MalattiaIndennita8788");
            }
        }  // Ammontare indennità giornaliera di malattia a carico del lavoratore

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennita1Fascia
        {
            get => maternitaindennita1fascia;
            set
            {
                maternitaindennita1fascia = value;
                OnPropertyChanged("MaternitaIndennita1Fascia");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennita2Fascia
        {
            get => maternitaindennita2fascia;
            set
            {
                maternitaindennita2fascia = value;
                OnPropertyChanged("MaternitaIndennita2Fascia");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennitaCongedoPar
        {
            get => maternitaindennitacongedopar;
            set
            {
                maternitaindennitacongedopar = value;
                OnPropertyChanged("MaternitaIndennitaCongedoPar");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennitaAllattamento
        {
            get => maternitaindennitaallattamento;
            set
            {
                maternitaindennitaallattamento = value;
                OnPropertyChanged("MaternitaIndennitaAllattamento");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ANFAssegniCorrenti
        {
            get => anfassegnicorrenti;
            set
            {
                anfassegnicorrenti = value;
                OnPropertyChanged("ANFAssegniCorrenti");
            }
        }  //Nel presente record andranno riportati gli importi, relativi all’azienda che dovrà 

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ANFT4Imponibile
        {
            get => anft4imponibile;
            set
            {
                anft4imponibile = value;
                OnPropertyChanged("ANFT4Imponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ANFT4Contributo
        {
            get => anft4contributo;
            set
            {
                anft4contributo = value;
                OnPropertyChanged("ANFT4Contributo");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? CIGIndennitaOrdinaria
        {
            get => cigindennitaordinaria;
            set
            {
                cigindennitaordinaria = value;
                OnPropertyChanged("CIGIndennitaOrdinaria");
            }
        }  // Importo dell’indennità di cassa integrazione guadagni ordinaria

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? CIGIndennitaStraordinaria
        {
            get => cigindennitastraordinaria;
            set
            {
                cigindennitastraordinaria = value;
                OnPropertyChanged("CIGIndennitaStraordinaria");
            }
        }  // Importo dell’indennità di cassa integrazione guadagni straordinaria

        [LunghezzaMax(4)]
        public string CIGSDatiStatCausale
        {
            get => cigsdatistatcausale;
            set
            {
                cigsdatistatcausale = value;
                OnPropertyChanged("CIGSDatiStatCausale");
            }
        }    // Codice relativo alla causale del provv. di autorizzazione

        /// <summary>
        /// Four integer and two decimal digits allow at most 9999.99 hours.
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? CIGSDatiStatNumeroOre
        {
            get => cigsdatistatnumeroore;
            set
            {
                cigsdatistatnumeroore = value;
                OnPropertyChanged("CIGSDatiStatNumeroOre");
            }
        }  // Numero delle ore utilizzate per l'integrazione salariale

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? CIGSDatiStatImponibile
        {
            get => cigsdatistatimponibile;
            set
            {
                cigsdatistatimponibile = value;
                OnPropertyChanged("CIGSDatiStatImponibile");
            }
        }  // Ammontare della retribuzione persa per ore di CIGO o CIGS

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavPensionatoQuotaFPLD
        {
            get => lavpensionatoquotafpld;
            set
            {
                lavpensionatoquotafpld = value;
                OnPropertyChanged("LavPensionatoQuotaFPLD");
            }
        }  // Ammontare quota C della contribuzione denunciata per il periodo

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavPensionatoRimborso
        {
            get => lavpensionatorimborso;
            set
            {
                lavpensionatorimborso = value;
                OnPropertyChanged("LavPensionatoRimborso");
            }
        }  // Importo rimborsato al lavoratore per contribuzione supero massimale

        [LunghezzaMax(3), ToUpper(true)]
        public string LavDivAbileCodiceRegione
        {
            get => lavdivabilecodiceregione;
            set
            {
                lavdivabilecodiceregione = value;
                OnPropertyChanged("LavDivAbileCodiceRegione");
            }
        }  // Codice della regione per i lavoratori socialmente utili.

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavDivAbileImportoCorrente
        {
            get => lavdivabileimportocorrente;
            set
            {
                lavdivabileimportocorrente = value;
                OnPropertyChanged("LavDivAbileImportoCorrente");
            }
        }  // Importo corrente dell'integrazione salariale spettante ai

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavDivAbileImportoArretrato
        {
            get => lavdivabileimportoarretrato;
            set
            {
                lavdivabileimportoarretrato = value;
                OnPropertyChanged("LavDivAbileImportoArretrato");
            }
        }  // Importo arretrato dell'integrazione salariale spettante ai lavoratori socialmente utili.

        [LunghezzaMax(3), ToUpper(true)]
        public string LavDivAbileCausaleStatistica
        {
            get => lavdivabilecausalestatistica;
            set
            {
                lavdivabilecausalestatistica = value;
                OnPropertyChanged("LavDivAbileCausaleStatistica");
            }
        }  // Codice relativo alla motivazione per la quale viene erogata l'integrazione

        /// <summary>
        /// Five integer digits allow at most 99999, whichever unit the count uses.
        /// </summary>
        [CifreIntere(5)]
        public Int32? ContribuiteGiorniOre
        {
            get => contribuitegiorniore;
            set
            {
                contribuitegiorniore = value;
                OnPropertyChanged("ContribuiteGiorniOre");
            }
        }  // Numero di ore o giorni o settimane o mesi per le quali al lavoratore spetta la retribuzione o la paga (esclude i casi di contribuzione obbligatoria figurativa), soggetta ai contributi di previdenza e assistenza

        /// <summary>
        /// The flag is nullable, so null means not set, which is distinct from false.
        /// </summary>
        public Boolean? swRispettoMinimale
        {
            get => swrispettominimale;
            set
            {
                swrispettominimale = value;
                OnPropertyChanged("swRispettoMinimale");
            }
        } // se rispetto dei minimali contributivi
        /// <summary>
        /// Thirteen characters at most, marked for upper case.
        /// </summary>
        [LunghezzaMax(13), ToUpper(true)]
        public string MatricolaProvenienza
        {
            get => matricolaprovenienza;
            set
            {
                matricolaprovenienza = value;
                OnPropertyChanged("MatricolaProvenienza");
            }
        }

        [LunghezzaMax(3)]
        public string AltraAssicurazione
        {
            get => altraassicurazione;
            set
            {
                altraassicurazione = value;
                OnPropertyChanged("AltraAssicurazione");
            }
        }  // Altra assicurazione (c/o Regione Sicilia, ex Circoscriz. Fer. Est.)

        /// <summary>
        /// The flag is nullable, so null means not set, which is distinct from false.
        /// </summary>
        public Boolean? swForzaturaImponibileZero
        {
            get => swforzaturaimponibilezero;
            set
            {
                swforzaturaimponibilezero = value;
                OnPropertyChanged("swForzaturaImponibileZero");
            }
        }

        /// <summary>
        /// Two integer digits cap the value at 99 on a byte.
        /// </summary>
        [CifreIntere(2)]
        public byte? UnitaOperativa
        {
            get => unitaoperativa;
            set
            {
                unitaoperativa = value;
                OnPropertyChanged("UnitaOperativa");
            }
        }


        [LunghezzaMax(1)]
        public string TipoPaga
        {
            get => tipopaga;
            set
            {
                tipopaga = value;
                OnPropertyChanged("TipoPaga");
            }
        }  // Codice che identifica la modalità di retribuzione del lavoratore (settimanale, quindicinale, mensile)

        /// <summary>
        /// No digit attribute is present, so only the byte range of 0 to 255 limits it.
        /// </summary>
        public byte? DivisoreOrarioContrattuale
        {
            get => divisoreorariocontrattuale;
            set
            {
                divisoreorariocontrattuale = value;
                OnPropertyChanged("DivisoreOrarioContrattuale");
            }
        } // Numero di ore retribuite comprese nella retribuzione fissa per le quali la paga si intende divisa in parti uguali.

        /// <summary>
        /// Three integer and two decimal digits allow at most 999.99.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? OreLavorabili
        {
            get => orelavorabili;
            set
            {
                orelavorabili = value;
                OnPropertyChanged("OreLavorabili");
            }
        }  //Orario contrattuale settimanale

        /// <summary>
        /// The first incentive block. IncentivoTipo2/3 and IncentivoCodiceEnte2/3 repeat the same
        /// 4-character and 3-character limits, and the amounts repeat the same 5 and 2 digit
        /// limits.
        /// </summary>
        [LunghezzaMax(4)]
        public string IncentivoTipo
        {
            get => incentivotipo;
            set
            {
                incentivotipo = value;
                OnPropertyChanged("IncentivoTipo");
            }
        }  // Codice indicativo del tipo di incentivo di cui il lavoratore 

        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte
        {
            get => incentivocodiceente;
            set
            {
                incentivocodiceente = value;
                OnPropertyChanged("IncentivoCodiceEnte");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoImporto
        {
            get => incentivoimporto;
            set
            {
                incentivoimporto = value;
                OnPropertyChanged("IncentivoImporto");
            }
        }  // Importo dell’incentivo in corso al momento della trasformazione

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoArretrati
        {
            get => incentivoarretrati;
            set
            {
                incentivoarretrati = value;
                OnPropertyChanged("IncentivoArretrati");
            }
        }  // Importo arretrato di quanto effettivamente erogato e/o accertato in qualsiasi
        /// <summary>
        /// Replacing the whole collection raises UniemensTag. Items added to or removed from the
        /// collection raise the collection's own change events instead. The collection may be null
        /// until it is assigned.
        /// </summary>
        public ObservableCollection<Uniemenstag> UniemensTag
        {
            get => uniemenstag;
            set
            {
                uniemenstag = value;
                OnPropertyChanged("UniemensTag");
            }
        }

        /// <summary>
        /// Replacing the collection raises UniemensAutorizCig. Changes to bridator contents are reported
        /// by the collection itself.
        /// </summary>
        public ObservableCollection<Uniemensautorizcig> UniemensAutorizCig
        {
            get => uniemensautorizcig;
            set
            {
                uniemensautorizcig = value;
                OnPropertyChanged("UniemensAutorizCig");
            }
        }

        /// <summary>
        /// The amount is an int with no digit attribute, so it holds whole units only.
        /// </summary>
        public int? SindacalistaImponibile
        {
            get => sindacalistaimponibile;
            set
            {
                sindacalistaimponibile = value;
                OnPropertyChanged("SindacalistaImponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? SindacalistaContributo
        {
            get => sindacalistacontributo;
            set
            {
                sindacalistacontributo = value;
                OnPropertyChanged("SindacalistaContributo");
            }
        }

        public DateTime? SindacalistaDal
        {
            get => sindacalistadal;
            set
            {
                sindacalistadal = value;
                OnPropertyChanged("SindacalistaDal");
            }
        }

        public DateTime? SindacalistaAl
        {
            get => sindacalistaal;
            set
            {
                sindacalistaal = value;
                OnPropertyChanged("SindacalistaAl");
            }
        }

        public Int16? PreavvisoNumeroSettimaneUtili
        {
            get => preavvisonumerosettimaneutili;
            set
            {
                preavvisonumerosettimaneutili = value;
                OnPropertyChanged("PreavvisoNumeroSettimaneUtili");
            }
        }

        [CifreIntere(6)]
        public Int32? PMRetribuzioneFissa
        {
            get => pmretribuzionefissa;
            set
            {
                pmretribuzionefissa = value;
                OnPropertyChanged("PMRetribuzioneFissa");
            }
        }

        [CifreIntere(6)]
        public Int32? PMRetribuzioneVariabile
        {
            get => pmretribuzionevariabile;
            set
            {
                pmretribuzionevariabile = value;
                OnPropertyChanged("PMRetribuzioneVariabile");
            }
        }

        [CifreIntere(6)]
        public Int32? PMRetribuzioneStraordinaria
        {
            get => pmretribuzionestraordinaria;
            set
            {
                pmretribuzionestraordinaria = value;
                OnPropertyChanged("PMRetribuzioneStraordinaria");
            }
        }

        [LunghezzaMax(1)]
        public string PMContrattoIndividualeAziendale
        {
            get => pmcontrattoindividualeaziendale;
            set
            {
                pmcontrattoindividualeaziendale = value;
                OnPropertyChanged("PMContrattoIndividualeAziendale");
            }
        }

        [CifreIntere(2)]
        public byte? PMGiornoSbarco
        {
            get => pmgiornosbarco;
            set
            {
                pmgiornosbarco = value;
                OnPropertyChanged("PMGiornoSbarco");
            }
        }

        public Boolean? swRegimePost95
        {
            get => swregimepost95;
            set
            {
                swregimepost95 = value;
                OnPropertyChanged("swRegimePost95");
            }
        }

        public Int16? GiorniUtili
        {
            get => giorniutili;
            set
            {
                giorniutili = value;
                OnPropertyChanged("GiorniUtili");
            }
        }

        /// <summary>
        /// Four integer digits allow at most 9999 on an Int16.
        /// </summary>
        [CifreIntere(4)]
        public Int16? PercPartTimeMese
        {
            get => percparttimemese;
            set
            {
                percparttimemese = value;
                OnPropertyChanged("PercPartTimeMese");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimaleImponibile
        {
            get => enpalseccedenzamassimaleimponibile;
            set
            {
                enpalseccedenzamassimaleimponibile = value;
                OnPropertyChanged("EnpalsEccedenzaMassimaleImponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimaleContributi
        {
            get => enpalseccedenzamassimalecontributi;
            set
            {
                enpalseccedenzamassimalecontributi = value;
                OnPropertyChanged("EnpalsEccedenzaMassimaleContributi");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimaleSolidarieta
        {
            get => enpalseccedenzamassimalesolidarieta;
            set
            {
                enpalseccedenzamassimalesolidarieta = value;
                OnPropertyChanged("EnpalsEccedenzaMassimaleSolidarieta");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimale2Imponibile
        {
            get => enpalseccedenzamassimale2imponibile;
            set
            {
                enpalseccedenzamassimale2imponibile = value;
                OnPropertyChanged("EnpalsEccedenzaMassimale2Imponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimale2Contributi
        {
            get => enpalseccedenzamassimale2contributi;
            set
            {
                enpalseccedenzamassimale2contributi = value;
                OnPropertyChanged("EnpalsEccedenzaMassimale2Contributi");
            }
        }

        [LunghezzaMax(2)]
        public string EnpalsTipoRapportoLavoro
        {
            get => enpalstiporapportolavoro;
            set
            {
                enpalstiporapportolavoro = value;
                OnPropertyChanged("EnpalsTipoRapportoLavoro");
            }
        }

        [LunghezzaMax(3)]
        public string EnpalsCodiceQualifica
        {
            get => enpalscodicequalifica;
            set
            {
                enpalscodicequalifica = value;
                OnPropertyChanged("EnpalsCodiceQualifica");
            }
        }

        /// <summary>
        /// There is no digit attribute, so this amount is not limited by the 5 and 2 digit rule
        /// used on the other TFR amounts.
        /// </summary>
        public decimal? TFRQuotaQUIR
        {
            get => tfrquotaquir;
            set
            {
                tfrquotaquir = value;
                OnPropertyChanged("TFRQuotaQUIR");
            }
        }

        public Int16? OrarioGiornalieroMedioContrattuale
        {
            get => orariogiornalieromediocontrattuale;
            set
            {
                orariogiornalieromediocontrattuale = value;
                OnPropertyChanged("OrarioGiornalieroMedioContrattuale");
            }
        }

        [LunghezzaMax(1)]
        public string TipoApplCongedoParOre
        {
            get => tipoapplcongedoparore;
            set
            {
                tipoapplcongedoparore = value;
                OnPropertyChanged("TipoApplCongedoParOre");
            }
        }

        [LunghezzaMax(4)]
        public string IncentivoTipo2
        {
            get => incentivotipo2;
            set
            {
                incentivotipo2 = value;
                OnPropertyChanged("IncentivoTipo2");
            }
        }

        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte2
        {
            get => incentivocodiceente2;
            set
            {
                incentivocodiceente2 = value;
                OnPropertyChanged("IncentivoCodiceEnte2");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoImporto2
        {
            get => incentivoimporto2;
            set
            {
                incentivoimporto2 = value;
                OnPropertyChanged("IncentivoImporto2");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoArretrati2
        {
            get => incentivoarretrati2;
            set
            {
                incentivoarretrati2 = value;
                OnPropertyChanged("IncentivoArretrati2");
            }
        }

        /// <summary>
        /// The amount is an int with no digit attribute, so it holds whole units only.
        /// </summary>
        public Int32? ImponibileEccMass
        {
            get => imponibileeccmass;
            set
            {
                imponibileeccmass = value;
                OnPropertyChanged("ImponibileEccMass");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoEccMass
        {
            get => contributoeccmass;
            set
            {
                contributoeccmass = value;
                OnPropertyChanged("ContributoEccMass");
            }
        }

        [CifreIntere(2)]
        public byte? UnitaProduttiva
        {
            get => unitaproduttiva;
            set
            {
                unitaproduttiva = value;
                OnPropertyChanged("UnitaProduttiva");
            }
        }

        /// <summary>
        /// Five integer digits allow at most 99999.
        /// </summary>
        [CifreIntere(5)]
        public Int32? AumentoRetributivoCIGS
        {
            get => aumentoretributivocigs;
            set
            {
                aumentoretributivocigs = value;
                OnPropertyChanged("AumentoRetributivoCIGS");
            }
        }

        /// <summary>
        /// Twelve characters at most, with no upper-case marking.
        /// </summary>
        [LunghezzaMax(12)]
        public string QualProf
        {
            get => qualprof;
            set
            {
                qualprof = value;
                OnPropertyChanged("QualProf");
            }
        }

        [LunghezzaMax(1)]
        public string TipoRetrMal
        {
            get => tiporetrmal;
            set
            {
                tiporetrmal = value;
                OnPropertyChanged("TipoRetrMal");
            }
        }

        [LunghezzaMax(4)]
        public string IncentivoTipo3
        {
            get => incentivotipo3;
            set
            {
                incentivotipo3 = value;
                OnPropertyChanged("IncentivoTipo3");
            }
        }

        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte3
        {
            get => incentivocodiceente3;
            set
            {
                incentivocodiceente3 = value;
                OnPropertyChanged("IncentivoCodiceEnte3");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoImporto3
        {
            get => incentivoimporto3;
            set
            {
                incentivoimporto3 = value;
                OnPropertyChanged("IncentivoImporto3");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoArretrati3
        {
            get => incentivoarretrati3;
            set
            {
                incentivoarretrati3 = value;
                OnPropertyChanged("IncentivoArretrati3");
            }
        }

        /// <summary>
        /// This is the second notice period. Bridator properties mirror the first period's fields with
        /// the same limits.
        /// </summary>
        public DateTime? PreavvisoDataDal2
        {
            get => preavvisodatadal2;
            set
            {
                preavvisodatadal2 = value;
                OnPropertyChanged("PreavvisoDataDal2");
            }
        }

        public DateTime? PreavvisoDataAl2
        {
            get => preavvisodataal2;
            set
            {
                preavvisodataal2 = value;
                OnPropertyChanged("PreavvisoDataAl2");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? PreavvisoImponibile2
        {
            get => preavvisoimponibile2;
            set
            {
                preavvisoimponibile2 = value;
                OnPropertyChanged("PreavvisoImponibile2");
            }
        }

        /// <summary>
        /// Two integer digits cap the count at 99, the same as PreavvisoNumeroSettimane.
        /// </summary>
        [CifreIntere(2)]

        public byte? PreavvisoNumeroSettimane2
        {
            get => preavvisonumerosettimane2;
            set
            {
                preavvisonumerosettimane2 = value;
                OnPropertyChanged("PreavvisoNumeroSettimane2");
            }
        }

        public Int16? PreavvisoNumeroSettimaneUtili2
        {
            get => preavvisonumerosettimaneutili2;
            set
            {
                preavvisonumerosettimaneutili2 = value;
                OnPropertyChanged("PreavvisoNumeroSettimaneUtili2");
            }
        }

        /// <summary>
        /// Replacing the collection raises InfoAgg. Changes to bridator contents are reported by the
        /// collection itself, and it may be null until assigned.
        /// </summary>
        public ObservableCollection<Uniemensinfoagg> InfoAgg
        {
            get => infoagg;
            set
            {
                infoagg = value;
                OnPropertyChanged("InfoAgg");
            }
        }
    }
}
