/*
 * Holds one Inail10sm record as a bindable model: identifiers, a year and a date range,
 * whole-number wage amounts, and nullable decimal rates, discounts, premiums and additions. Most
 * figures come in two parallel sets, one suffixed Regolazione and one suffixed Rata. Every setter
 * stores its value and then calls the inherited OnPropertyChanged with the property's own name, so
 * bound controls refresh one field at a time. Validation goes through IDataErrorInfo, and its
 * indexer recomputes the inherited IsValid flag from IdInailPosizioni and Anno on every call.
 * TotaleRegolazione and TotaleRata are computed from a subset of the stored decimals each time
 * they are read, and are never stored.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace AutoliquidazioneInail.Model
{
    /// <summary>
    /// Derives from Libreria.ZENRELORModel, which supplies the OnPropertyChanged method and the
    /// IsValid property used below. IDataErrorInfo is the standard System.ComponentModel contract
    /// that data bindings query by property name when they validate.
    /// </summary>
    public class Inail10sm : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// No backing field has an initializer. On a new object the ints are 0, and the nullable
        /// decimals and dates, strings and collections are null. A fresh instance therefore fails
        /// validation on both IdInailPosizioni and Anno until they are set.
        /// </summary>
        int id;
        int idinailposizioni;
        int anno;
        DateTime? datainizio;
        DateTime? datafine;
        /// <summary>
        /// Wage amounts are ints, so fractions cannot be stored here, unlike the decimal premiums
        /// and discounts further down.
        /// </summary>
        int retribuzionicomplessive;
        int retribuzioniesenti;
        int retribuzioniesposti;
        int retribuzioniescluse;
        /// <summary>
        /// These flags are only stored. No getter or total in this class reads them, so clearing
        /// one does not clear the matching discount or addition field, nor change either total.
        /// </summary>
        bool swriduzioneautotrasporto;
        bool swriduzioneartigiani;
        bool swaddizionalefondoamianto;
        /// <summary>
        /// The Regolazione wage categories. The Rata block that follows has the same categories
        /// except Edili, which exists only on the Regolazione side, here and in
        /// ScontoEdiliRegolazione.
        /// </summary>
        int retribuzioniregolazione;
        int retribuzioniautotrasportoregolazione;
        int retribuzionipescaregolazione;
        int retribuzionidisabili100regolazione;
        int retribuzioniediliregolazione;
        int retribuzionidisabili50regolazione;
        int retribuzionimaternitaregolazione;
        int retribuzionidirigentiregolazione;
        int retribuzionirata;
        int retribuzioniautotrasportorata;
        int retribuzionipescarata;
        int retribuzionidisabili100rata;
        int retribuzionidisabili50rata;
        int retribuzionimaternitarata;
        int retribuzionidirigentirata;
        /// <summary>
        /// Nullable so that an unset rate or amount can be told apart from zero. The two totals
        /// skip null values, which is the same as adding zero.
        /// </summary>
        decimal? tassoregolazione;
        decimal? oscillazionesilicosiasbestosi;
        decimal? percentualescontoregolazione;
        string codicescontoregolazione;
        decimal? tassorata;
        decimal? percentualescontorata;
        string codicescontorata;
        decimal? premioregolazione;
        decimal? premiosilicosiregolazione;
        decimal? scontoregolazione;
        decimal? scontoautotrasportoregolazione;
        decimal? scontopescaregolazione;
        decimal? scontodisabili100regolazione;
        decimal? scontoediliregolazione;
        decimal? scontodisabili50regolazione;
        decimal? scontomaternitaregolazione;
        decimal? scontodirigentiregolazione;
        decimal? premiorata;
        decimal? premiosilicosirata;
        decimal? scontorata;
        decimal? scontoautotrasportorata;
        decimal? scontopescarata;
        decimal? scontodisabili100rata;
        decimal? scontodisabili50rata;
        decimal? scontomaternitarata;
        decimal? scontodirigentirata;
        decimal? scontoartigianiregolazione;
        decimal? totalealtriscontiregolazione;
        decimal? addizionalefondoamiantoregolazione;
        decimal? addizionaleregolazione;
        decimal? scontoartigianirata;
        decimal? totalealtriscontirata;
        decimal? addizionalefondoamiantorata;
        decimal? addizionalerata;
        decimal? scontoriduzionel1472013regolazione;
        decimal? scontoriduzionel1472013rata;
        /// <summary>
        /// Both collections start null, because this class never creates them. A caller must assign
        /// them before adding items.
        /// </summary>
        ObservableCollection<Inail10smretribuzioniesenti> listaretribuzioniesenti;
        ObservableCollection<GestioneAnagrafica.Dipendente> listadipendenti;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdInailPosizioni
        {
            get => idinailposizioni;
            set
            {
                idinailposizioni = value;
                OnPropertyChanged("IdInailPosizioni");
            }
        }

        public int Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// The indexer checks only IdInailPosizioni and Anno, so a null DataInizio or DataFine, or
        /// a DataInizio after DataFine, is accepted.
        /// </summary>
        public DateTime? DataInizio
        {
            get => datainizio;
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public DateTime? DataFine
        {
            get => datafine;
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        /// <summary>
        /// Each of these wage figures is set on its own. The class never derives one from the
        /// others or from ListaRetribuzioniEsenti, so any consistency between them is up to the
        /// code that assigns them.
        /// </summary>
        public int RetribuzioniComplessive
        {
            get => retribuzionicomplessive;
            set
            {
                retribuzionicomplessive = value;
                OnPropertyChanged("RetribuzioniComplessive");
            }
        }

        public int RetribuzioniEsenti
        {
            get => retribuzioniesenti;
            set
            {
                retribuzioniesenti = value;
                OnPropertyChanged("RetribuzioniEsenti");
            }
        }

        public int RetribuzioniEsposti
        {
            get => retribuzioniesposti;
            set
            {
                retribuzioniesposti = value;
                OnPropertyChanged("RetribuzioniEsposti");
            }
        }

        public int RetribuzioniEscluse
        {
            get => retribuzioniescluse;
            set
            {
                retribuzioniescluse = value;
                OnPropertyChanged("RetribuzioniEscluse");
            }
        }

        public bool swRiduzioneAutotrasporto
        {
            get => swriduzioneautotrasporto;
            set
            {
                swriduzioneautotrasporto = value;
                OnPropertyChanged("swRiduzioneAutotrasporto");
            }
        }

        public bool swRiduzioneArtigiani
        {
            get => swriduzioneartigiani;
            set
            {
                swriduzioneartigiani = value;
                OnPropertyChanged("swRiduzioneArtigiani");
            }
        }

        public bool swAddizionaleFondoAmianto
        {
            get => swaddizionalefondoamianto;
            set
            {
                swaddizionalefondoamianto = value;
                OnPropertyChanged("swAddizionaleFondoAmianto");
            }
        }

        public int RetribuzioniRegolazione
        {
            get => retribuzioniregolazione;
            set
            {
                retribuzioniregolazione = value;
                OnPropertyChanged("RetribuzioniRegolazione");
            }
        }

        public int RetribuzioniAutotrasportoRegolazione
        {
            get => retribuzioniautotrasportoregolazione;
            set
            {
                retribuzioniautotrasportoregolazione = value;
                OnPropertyChanged("RetribuzioniAutotrasportoRegolazione");
            }
        }

        public int RetribuzioniPescaRegolazione
        {
            get => retribuzionipescaregolazione;
            set
            {
                retribuzionipescaregolazione = value;
                OnPropertyChanged("RetribuzioniPescaRegolazione");
            }
        }

        public int RetribuzioniDisabili100Regolazione
        {
            get => retribuzionidisabili100regolazione;
            set
            {
                retribuzionidisabili100regolazione = value;
                OnPropertyChanged("RetribuzioniDisabili100Regolazione");
            }
        }

        public int RetribuzioniEdiliRegolazione
        {
            get => retribuzioniediliregolazione;
            set
            {
                retribuzioniediliregolazione = value;
                OnPropertyChanged("RetribuzioniEdiliRegolazione");
            }
        }

        public int RetribuzioniDisabili50Regolazione
        {
            get => retribuzionidisabili50regolazione;
            set
            {
                retribuzionidisabili50regolazione = value;
                OnPropertyChanged("RetribuzioniDisabili50Regolazione");
            }
        }

        public int RetribuzioniMaternitaRegolazione
        {
            get => retribuzionimaternitaregolazione;
            set
            {
                retribuzionimaternitaregolazione = value;
                OnPropertyChanged("RetribuzioniMaternitaRegolazione");
            }
        }

        public int RetribuzioniDirigentiRegolazione
        {
            get => retribuzionidirigentiregolazione;
            set
            {
                retribuzionidirigentiregolazione = value;
                OnPropertyChanged("RetribuzioniDirigentiRegolazione");
            }
        }

        public int RetribuzioniRata
        {
            get => retribuzionirata;
            set
            {
                retribuzionirata = value;
                OnPropertyChanged("RetribuzioniRata");
            }
        }

        public int RetribuzioniAutotrasportoRata
        {
            get => retribuzioniautotrasportorata;
            set
            {
                retribuzioniautotrasportorata = value;
                OnPropertyChanged("RetribuzioniAutotrasportoRata");
            }
        }

        public int RetribuzioniPescaRata
        {
            get => retribuzionipescarata;
            set
            {
                retribuzionipescarata = value;
                OnPropertyChanged("RetribuzioniPescaRata");
            }
        }

        public int RetribuzioniDisabili100Rata
        {
            get => retribuzionidisabili100rata;
            set
            {
                retribuzionidisabili100rata = value;
                OnPropertyChanged("RetribuzioniDisabili100Rata");
            }
        }

        public int RetribuzioniDisabili50Rata
        {
            get => retribuzionidisabili50rata;
            set
            {
                retribuzionidisabili50rata = value;
                OnPropertyChanged("RetribuzioniDisabili50Rata");
            }
        }

        public int RetribuzioniMaternitaRata
        {
            get => retribuzionimaternitarata;
            set
            {
                retribuzionimaternitarata = value;
                OnPropertyChanged("RetribuzioniMaternitaRata");
            }
        }

        public int RetribuzioniDirigentiRata
        {
            get => retribuzionidirigentirata;
            set
            {
                retribuzionidirigentirata = value;
                OnPropertyChanged("RetribuzioniDirigentiRata");
            }
        }

        /// <summary>
        /// Unlike OscillazioneSilicosiAsbestosi and the two percentages, neither Tasso property
        /// carries the CifreIntere or CifreDecimali attributes.
        /// </summary>
        public decimal? TassoRegolazione
        {
            get => tassoregolazione;
            set
            {
                tassoregolazione = value;
                OnPropertyChanged("TassoRegolazione");
            }
        }

        /// <summary>
        /// The CifreIntere and CifreDecimali arguments here are 3 and 2, the same as on both
        /// percentages. The premium, discount and addition amounts further down use 7 and 5.
        /// </summary>
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? OscillazioneSilicosiAsbestosi
        {
            get => oscillazionesilicosiasbestosi;
            set
            {
                oscillazionesilicosiasbestosi = value;
                OnPropertyChanged("OscillazioneSilicosiAsbestosi");
            }
        }

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualeScontoRegolazione
        {
            get => percentualescontoregolazione;
            set
            {
                percentualescontoregolazione = value;
                OnPropertyChanged("PercentualeScontoRegolazione");
            }
        }

        /// <summary>
        /// Both discount codes carry LunghezzaMax(2). The setter itself stores any string
        /// unchanged, including null or a longer value.
        /// </summary>
        [Libreria.LunghezzaMax(2)]
        public string CodiceScontoRegolazione
        {
            get => codicescontoregolazione;
            set
            {
                codicescontoregolazione = value;
                OnPropertyChanged("CodiceScontoRegolazione");
            }
        }

        public decimal? TassoRata
        {
            get => tassorata;
            set
            {
                tassorata = value;
                OnPropertyChanged("TassoRata");
            }
        }

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualeScontoRata
        {
            get => percentualescontorata;
            set
            {
                percentualescontorata = value;
                OnPropertyChanged("PercentualeScontoRata");
            }
        }

        [Libreria.LunghezzaMax(2)]
        public string CodiceScontoRata
        {
            get => codicescontorata;
            set
            {
                codicescontorata = value;
                OnPropertyChanged("CodiceScontoRata");
            }
        }

        /// <summary>
        /// Added in TotaleRegolazione. The per-category Sconto...Regolazione amounts that follow
        /// are not read by that total.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? PremioRegolazione
        {
            get => premioregolazione;
            set
            {
                premioregolazione = value;
                OnPropertyChanged("PremioRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? PremioSilicosiRegolazione
        {
            get => premiosilicosiregolazione;
            set
            {
                premiosilicosiregolazione = value;
                OnPropertyChanged("PremioSilicosiRegolazione");
            }
        }

        /// <summary>
        /// Subtracted in TotaleRegolazione as a separate term, alongside ScontoArtigianiRegolazione
        /// and TotaleAltriScontiRegolazione.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoRegolazione
        {
            get => scontoregolazione;
            set
            {
                scontoregolazione = value;
                OnPropertyChanged("ScontoRegolazione");
            }
        }

        /// <summary>
        /// Neither TotaleRegolazione nor TotaleRata reads this amount or any of the other
        /// per-category Sconto amounts on either side.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoAutotrasportoRegolazione
        {
            get => scontoautotrasportoregolazione;
            set
            {
                scontoautotrasportoregolazione = value;
                OnPropertyChanged("ScontoAutotrasportoRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoPescaRegolazione
        {
            get => scontopescaregolazione;
            set
            {
                scontopescaregolazione = value;
                OnPropertyChanged("ScontoPescaRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoDisabili100Regolazione
        {
            get => scontodisabili100regolazione;
            set
            {
                scontodisabili100regolazione = value;
                OnPropertyChanged("ScontoDisabili100Regolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoEdiliRegolazione
        {
            get => scontoediliregolazione;
            set
            {
                scontoediliregolazione = value;
                OnPropertyChanged("ScontoEdiliRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoDisabili50Regolazione
        {
            get => scontodisabili50regolazione;
            set
            {
                scontodisabili50regolazione = value;
                OnPropertyChanged("ScontoDisabili50Regolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoMaternitaRegolazione
        {
            get => scontomaternitaregolazione;
            set
            {
                scontomaternitaregolazione = value;
                OnPropertyChanged("ScontoMaternitaRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoDirigentiRegolazione
        {
            get => scontodirigentiregolazione;
            set
            {
                scontodirigentiregolazione = value;
                OnPropertyChanged("ScontoDirigentiRegolazione");
            }
        }

        /// <summary>
        /// Added in TotaleRata. The Rata amounts mirror the Regolazione ones name for name, apart
        /// from Edili.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? PremioRata
        {
            get => premiorata;
            set
            {
                premiorata = value;
                OnPropertyChanged("PremioRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? PremioSilicosiRata
        {
            get => premiosilicosirata;
            set
            {
                premiosilicosirata = value;
                OnPropertyChanged("PremioSilicosiRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoRata
        {
            get => scontorata;
            set
            {
                scontorata = value;
                OnPropertyChanged("ScontoRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoAutotrasportoRata
        {
            get => scontoautotrasportorata;
            set
            {
                scontoautotrasportorata = value;
                OnPropertyChanged("ScontoAutotrasportoRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoPescaRata
        {
            get => scontopescarata;
            set
            {
                scontopescarata = value;
                OnPropertyChanged("ScontoPescaRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoDisabili100Rata
        {
            get => scontodisabili100rata;
            set
            {
                scontodisabili100rata = value;
                OnPropertyChanged("ScontoDisabili100Rata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoDisabili50Rata
        {
            get => scontodisabili50rata;
            set
            {
                scontodisabili50rata = value;
                OnPropertyChanged("ScontoDisabili50Rata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoMaternitaRata
        {
            get => scontomaternitarata;
            set
            {
                scontomaternitarata = value;
                OnPropertyChanged("ScontoMaternitaRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoDirigentiRata
        {
            get => scontodirigentirata;
            set
            {
                scontodirigentirata = value;
                OnPropertyChanged("ScontoDirigentiRata");
            }
        }

        /// <summary>
        /// Subtracted in TotaleRegolazione whenever it has a value, whatever swRiduzioneArtigiani
        /// holds.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoArtigianiRegolazione
        {
            get => scontoartigianiregolazione;
            set
            {
                scontoartigianiregolazione = value;
                OnPropertyChanged("ScontoArtigianiRegolazione");
            }
        }

        /// <summary>
        /// Subtracted in TotaleRegolazione as a single figure. This class never recomputes it from
        /// the individual per-category discounts.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? TotaleAltriScontiRegolazione
        {
            get => totalealtriscontiregolazione;
            set
            {
                totalealtriscontiregolazione = value;
                OnPropertyChanged("TotaleAltriScontiRegolazione");
            }
        }

        /// <summary>
        /// Added in TotaleRegolazione whenever it has a value, independently of
        /// swAddizionaleFondoAmianto.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? AddizionaleFondoAmiantoRegolazione
        {
            get => addizionalefondoamiantoregolazione;
            set
            {
                addizionalefondoamiantoregolazione = value;
                OnPropertyChanged("AddizionaleFondoAmiantoRegolazione");
            }
        }

        /// <summary>
        /// TotaleRegolazione does not read this amount. In Inail10smartigiani, by contrast, the
        /// property of the same name is one of the two terms of that class's total.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? AddizionaleRegolazione
        {
            get => addizionaleregolazione;
            set
            {
                addizionaleregolazione = value;
                OnPropertyChanged("AddizionaleRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoArtigianiRata
        {
            get => scontoartigianirata;
            set
            {
                scontoartigianirata = value;
                OnPropertyChanged("ScontoArtigianiRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? TotaleAltriScontiRata
        {
            get => totalealtriscontirata;
            set
            {
                totalealtriscontirata = value;
                OnPropertyChanged("TotaleAltriScontiRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? AddizionaleFondoAmiantoRata
        {
            get => addizionalefondoamiantorata;
            set
            {
                addizionalefondoamiantorata = value;
                OnPropertyChanged("AddizionaleFondoAmiantoRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? AddizionaleRata
        {
            get => addizionalerata;
            set
            {
                addizionalerata = value;
                OnPropertyChanged("AddizionaleRata");
            }
        }

        /// <summary>
        /// Stored only. Neither total in this class subtracts either ScontoRiduzioneL1472013
        /// amount.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoRiduzioneL1472013Regolazione
        {
            get => scontoriduzionel1472013regolazione;
            set
            {
                scontoriduzionel1472013regolazione = value;
                OnPropertyChanged("ScontoRiduzioneL1472013Regolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? ScontoRiduzioneL1472013Rata
        {
            get => scontoriduzionel1472013rata;
            set
            {
                scontoriduzionel1472013rata = value;
                OnPropertyChanged("ScontoRiduzioneL1472013Rata");
            }
        }


        /// <summary>
        /// Always null, so the object as a whole never reports an error. All messages come from the
        /// per-property indexer below.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// A binding calls this getter with a property name and shows the returned string as that
        /// property's error. The getter also rewrites the inherited IsValid as a side effect.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that each call recomputes it from scratch. Both checks
                // below run for every columnName, so IsValid describes the whole object, not just
                // the property being asked about.
                IsValid = true;
                string message = "Campo obbligatorio";
                string risultato = null;

                // Only these two properties are required, and a value of 0 counts as missing. Any
                // other value passes, including a negative one.
                if (IdInailPosizioni == 0)
                {
                    IsValid = false;
                    if (columnName == "IdInailPosizioni") risultato = message;
                }

                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno") risultato = message;
                }


                // Null tells the binding that the requested property is valid. With
                // IdInailPosizioni = 7 and Anno = 0, asking for "Anno" returns "Campo
                // obbligatorio", asking for "TassoRata" returns null, and both calls leave IsValid
                // false.
                return risultato;
            }
        }


        /// <summary>
        /// Assigning a new collection raises ListaRetribuzioniEsenti. Adding or removing items only
        /// raises the collection's own CollectionChanged event, and never this property's change
        /// notice.
        /// </summary>
        public ObservableCollection<Inail10smretribuzioniesenti> ListaRetribuzioniEsenti
        {
            get => listaretribuzioniesenti;
            set
            {
                listaretribuzioniesenti = value;
                OnPropertyChanged("ListaRetribuzioniEsenti");
            }
        }

        /// <summary>
        /// As with ListaRetribuzioniEsenti, only replacing the whole collection raises a change
        /// notice under this property's name.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Dipendente> ListaDipendenti
        {
            get => listadipendenti;
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }

        /// <summary>
        /// Computed on every read from six nullable terms, each skipped when null:
        /// PremioRegolazione + PremioSilicosiRegolazione − ScontoArtigianiRegolazione −
        /// TotaleAltriScontiRegolazione + AddizionaleFondoAmiantoRegolazione − ScontoRegolazione.
        /// No setter in this class raises a change notice under this name.
        /// </summary>
        public decimal TotaleRegolazione
        {
            get
            {
                decimal totale = 0;
                if (PremioRegolazione.HasValue) totale += PremioRegolazione.Value;
                if (PremioSilicosiRegolazione.HasValue) totale += PremioSilicosiRegolazione.Value;
                if (ScontoArtigianiRegolazione.HasValue) totale -= ScontoArtigianiRegolazione.Value;
                if (TotaleAltriScontiRegolazione.HasValue) totale -= TotaleAltriScontiRegolazione.Value;
                if (AddizionaleFondoAmiantoRegolazione.HasValue) totale += AddizionaleFondoAmiantoRegolazione.Value;
                if (ScontoRegolazione.HasValue) totale -= ScontoRegolazione.Value;

                // Math.Round on a decimal with two digits rounds halves to even. For example,
                // 1000.12345 + 10.5 − 100 + 2.005 − 50, with the other-discount total null, gives
                // 862.62845, which becomes 862.63, while a result of 0.125 would become 0.12.
                return Math.Round(totale, 2);
            }
        }

        /// <summary>
        /// Same formula as TotaleRegolazione, applied to the Rata amounts.
        /// </summary>
        public decimal TotaleRata
        {
            get
            {
                decimal totale = 0;
                if (PremioRata.HasValue) 
                    totale += PremioRata.Value;

                if (PremioSilicosiRata.HasValue) 
                    totale += PremioSilicosiRata.Value;

                if (ScontoArtigianiRata.HasValue) 
                    totale -= ScontoArtigianiRata.Value;

                if (TotaleAltriScontiRata.HasValue) 
                    totale -= TotaleAltriScontiRata.Value;

                if (AddizionaleFondoAmiantoRata.HasValue) 
                    totale += AddizionaleFondoAmiantoRata.Value;

                if (ScontoRata.HasValue) 
                    totale -= ScontoRata.Value;

                // With PremioRata = 200.005 and every other term null, the sum 200.005 rounds half
                // to even, giving 200.00.
                return Math.Round(totale, 2);
            }
        }




    }
}
