/*
 * Holds one year of income figures for an IdAnagrafica as nullable ints, in parallel Soggetto and
 * Esente sets. Each set is split across the groups Dichiarante, Coniuge and Familiari and into a
 * plain Reddito variant and an Altro variant. Every Totale getter recomputes its value on each
 * read by passing the current inputs to SommaValori.Somma. A computed property cannot raise its
 * own notification, so each Reddito setter raises PropertyChanged for its own name and for every
 * total that reads it, which keeps bound totals current. The IDataErrorInfo indexer requires Id,
 * IdAnagrafica and Anno to be non-zero.
 */
using Libreria;
using System.Collections.ObjectModel;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class Anagraficaredditi:Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        int idanagrafica;
        public int IdAnagrafica
        {
            get => idanagrafica;
            set
            {
                idanagrafica = value;
                OnPropertyChanged(nameof(IdAnagrafica));
            }
        }
        int anno;

        public int Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged(nameof(Anno));
            }
        }
        /// <summary>
        /// TotaleDichiaranteSoggetto and TotaleDipendenteSoggetto read this value, and
        /// TotaleSoggetto reads it through TotaleDipendenteSoggetto. That is why those three are
        /// notified. Any new total that reads this value must be added to the list.
        /// </summary>
        int? redditodichiarantesoggetto;
        public int? RedditoDichiaranteSoggetto
        {
            get => redditodichiarantesoggetto;
            set
            {
                redditodichiarantesoggetto = value;
                OnPropertyChanged(nameof(RedditoDichiaranteSoggetto));
                OnPropertyChanged(nameof(TotaleDichiaranteSoggetto));
                OnPropertyChanged(nameof(TotaleDipendenteSoggetto));
                OnPropertyChanged(nameof(TotaleSoggetto));
                
            }
        }

        /// <summary>
        /// The Altro variant feeds TotaleAltroSoggetto instead of TotaleDipendenteSoggetto, and
        /// both paths end in TotaleSoggetto.
        /// </summary>
        int? redditoaltrodichiarantesoggetto;

        public int? RedditoAltroDichiaranteSoggetto
        {
            get => redditoaltrodichiarantesoggetto;
            set
            {
                redditoaltrodichiarantesoggetto = value;
                OnPropertyChanged(nameof(RedditoAltroDichiaranteSoggetto));
                OnPropertyChanged(nameof(TotaleDichiaranteSoggetto));
                OnPropertyChanged(nameof(TotaleAltroSoggetto));
                OnPropertyChanged(nameof(TotaleSoggetto));
            }
        }
        /// <summary>
        /// Esente inputs never reach the Soggetto totals. This setter notifies only the Esente
        /// chain: the group total, TotaleDipendenteEsente and TotaleEsente.
        /// </summary>
        int? redditodichiaranteesente;

        public int? RedditoDichiaranteEsente
        {
            get => redditodichiaranteesente;
            set
            {
                redditodichiaranteesente = value; OnPropertyChanged(nameof(RedditoDichiaranteEsente));
                OnPropertyChanged(nameof(TotaleDichiaranteEsente));
                OnPropertyChanged(nameof(TotaleDipendenteEsente));
                OnPropertyChanged(nameof(TotaleEsente));
            }
        }
        int? redditoaltrodichiaranteesente;

        public int? RedditoAltroDichiaranteEsente
        {
            get => redditoaltrodichiaranteesente;
            set
            {
                redditoaltrodichiaranteesente = value;
                OnPropertyChanged(nameof(RedditoAltroDichiaranteEsente));
                OnPropertyChanged(nameof(TotaleDichiaranteEsente));
                OnPropertyChanged(nameof(TotaleAltroEsente));
                OnPropertyChanged(nameof(TotaleEsente));
            }
        }
        /// <summary>
        /// This string belongs to no total and is not validated. LunghezzaMax(5) only annotates the
        /// property, and the setter stores the string as given.
        /// </summary>
        string modulofiscaledichiarante;
        [LunghezzaMax(5)]
        public string ModuloFiscaleDichiarante
        {
            get => modulofiscaledichiarante;
            set
            {
                modulofiscaledichiarante = value;
                OnPropertyChanged(nameof(ModuloFiscaleDichiarante));
            }
        }

        int? totaldichiarantesoggetto;

        /// <summary>
        /// The group total for Dichiarante combines its plain and Altro Soggetto values.
        /// TotaleSoggetto does not read it. TotaleSoggetto is built from the two variant totals,
        /// and both groupings cover the same six Soggetto inputs.
        /// </summary>
        public int? TotaleDichiaranteSoggetto
        {
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoDichiaranteSoggetto, RedditoAltroDichiaranteSoggetto });
            set
            {
                totaldichiarantesoggetto = value; OnPropertyChanged(nameof(TotaleDichiaranteSoggetto));
            }
        }

        int? totaldichiaranteesente;

        public int? TotaleDichiaranteEsente
        {
            // The Esente counterpart of TotaleDichiaranteSoggetto, recomputed on each read from
            // the two Dichiarante Esente inputs.
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoDichiaranteEsente, RedditoAltroDichiaranteEsente });
            set
            {
                totaldichiaranteesente = value; OnPropertyChanged(nameof(TotaleDichiaranteEsente));
            }
        }
        /// <summary>
        /// Follows the same pattern as the Dichiarante inputs, with TotaleConiugeSoggetto as its
        /// group total. TotaleDipendenteSoggetto and TotaleSoggetto are notified because both read
        /// this value.
        /// </summary>
        int? redditoconiugesoggetto;

        public int? RedditoConiugeSoggetto
        {
            get => redditoconiugesoggetto;
            set
            {
                redditoconiugesoggetto = value;
                OnPropertyChanged(nameof(RedditoConiugeSoggetto));
                OnPropertyChanged(nameof(TotaleConiugeSoggetto));
                OnPropertyChanged(nameof(TotaleSoggetto));
                OnPropertyChanged(nameof(TotaleDipendenteSoggetto)); ;
                
            }
        }

        /// <summary>
        /// The Altro Coniuge value feeds TotaleAltroSoggetto rather than TotaleDipendenteSoggetto.
        /// The notifications follow that split.
        /// </summary>
        int? redditoaltroconiugesoggetto;

        public int? RedditoAltroConiugeSoggetto
        {
            get => redditoaltroconiugesoggetto;
            set
            {
                redditoaltroconiugesoggetto = value;
                OnPropertyChanged(nameof(RedditoAltroConiugeSoggetto));
                OnPropertyChanged(nameof(TotaleConiugeSoggetto)); ;
                OnPropertyChanged(nameof(TotaleSoggetto));
                OnPropertyChanged(nameof(TotaleAltroSoggetto)); ;
            }
        }
        int? redditoconiugeesente;

        public int? RedditoConiugeEsente
        {
            get => redditoconiugeesente;
            set
            {
                redditoconiugeesente = value;
                OnPropertyChanged(nameof(RedditoConiugeEsente));
                OnPropertyChanged(nameof(TotaleConiugeEsente)); ;
                OnPropertyChanged(nameof(TotaleEsente));
                OnPropertyChanged(nameof(TotaleDipendenteEsente)); ;
            }
        }

        int? redditoaltroconiugeesente;

        public int? RedditoAltroConiugeEsente
        {
            get => redditoaltroconiugeesente;
            set
            {
                redditoaltroconiugeesente = value;
                OnPropertyChanged(nameof(RedditoAltroConiugeEsente));
                OnPropertyChanged(nameof(TotaleConiugeEsente)); ;
                OnPropertyChanged(nameof(TotaleEsente));
                OnPropertyChanged(nameof(TotaleAltroEsente)); ;
            }
        }
        string modulofiscaleconiuge;
        [LunghezzaMax(5)]
        public string ModuloFiscaleConiuge
        {
            get => modulofiscaleconiuge;
            set
            {
                modulofiscaleconiuge = value;
                OnPropertyChanged(nameof(ModuloFiscaleConiuge));
            }
        }


        int? totaleconiugesoggetto;

        public int? TotaleConiugeSoggetto
        {
            // The group total for Coniuge, recomputed from the plain and Altro Coniuge Soggetto
            // values on every read.
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoConiugeSoggetto, RedditoAltroConiugeSoggetto });
            set
            {
                totaleconiugesoggetto = value; OnPropertyChanged(nameof(TotaleConiugeSoggetto));
            }
        }

        int? totaleconiugeesente;

        public int? TotaleConiugeEsente
        {
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoConiugeEsente, RedditoAltroConiugeEsente });
            set
            {
                totaleconiugeesente = value; OnPropertyChanged(nameof(TotaleConiugeEsente));
            }
        }

        /// <summary>
        /// The Familiari plain input feeds TotaleFamiliariSoggetto, TotaleDipendenteSoggetto and
        /// TotaleSoggetto, in the same way as the other two groups.
        /// </summary>
        int? redditofamiliarisoggetto;
        public int? RedditoFamiliariSoggetto
        {
            get => redditofamiliarisoggetto;
            set
            {
                redditofamiliarisoggetto = value;
                OnPropertyChanged(nameof(RedditoFamiliariSoggetto));
                OnPropertyChanged(nameof(TotaleFamiliariSoggetto));
                OnPropertyChanged(nameof(TotaleSoggetto));
                OnPropertyChanged(nameof(TotaleDipendenteSoggetto)); ;
                
            }
        }

        int? redditoaltrofamiliarisoggetto;

        public int? RedditoAltroFamiliariSoggetto
        {
            get => redditoaltrofamiliarisoggetto;
            set
            {
                redditoaltrofamiliarisoggetto = value;
                OnPropertyChanged(nameof(RedditoAltroFamiliariSoggetto));
                OnPropertyChanged(nameof(TotaleFamiliariSoggetto));
                OnPropertyChanged(nameof(TotaleSoggetto));
                OnPropertyChanged(nameof(TotaleAltroSoggetto)); 
            }
        }
        int? redditofamiliariesente;

        public int? RedditoFamiliariEsente
        {
            get => redditofamiliariesente;
            set
            {
                redditofamiliariesente = value;
                OnPropertyChanged(nameof(RedditoFamiliariEsente));
                OnPropertyChanged(nameof(TotaleFamiliariEsente));
                OnPropertyChanged(nameof(TotaleEsente));
                OnPropertyChanged(nameof(TotaleDipendenteEsente)); 
            }
        }

        int? redditoaltrofamiliariesente;

        public int? RedditoAltroFamiliariEsente
        {
            get => redditoaltrofamiliariesente;
            set
            {
                redditoaltrofamiliariesente = value;
                OnPropertyChanged(nameof(RedditoAltroFamiliariEsente));
                OnPropertyChanged(nameof(TotaleFamiliariEsente));
                OnPropertyChanged(nameof(TotaleEsente));
                OnPropertyChanged(nameof(TotaleAltroEsente));
            }
        }

        string modulofiscalefamiliari;
        [LunghezzaMax(5)]
        public string ModuloFiscaleFamiliari
        {
            get => modulofiscalefamiliari;
            set
            {
                modulofiscalefamiliari = value;
                OnPropertyChanged(nameof(ModuloFiscaleFamiliari));
            }
        }


        int? totalefamiliarisoggetto;
        public int? TotaleFamiliariSoggetto
        {
            // The group total for Familiari. It is recomputed on each read, so what binding shows
            // always comes from the two Familiari inputs.
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoFamiliariSoggetto, RedditoAltroFamiliariSoggetto });
            set
            {
                totalefamiliarisoggetto = value; 
                OnPropertyChanged(nameof(TotaleFamiliariSoggetto));
                OnPropertyChanged(nameof(TotaleFamiliariSoggetto));
                OnPropertyChanged(nameof(TotaleSoggetto));
                OnPropertyChanged(nameof(TotaleDipendenteSoggetto));
                
            }
        }

        int? totaledipendentesoggetto;

        public int? TotaleDipendenteSoggetto
        {
            // The variant total across all three groups. It takes the plain Soggetto input of each
            // group and excludes every Altro value.
            get => SommaValori.Somma(new ObservableCollection<int?> {RedditoDichiaranteSoggetto, RedditoConiugeSoggetto, RedditoFamiliariSoggetto }) ;
            set { totaledipendentesoggetto = value;OnPropertyChanged(nameof(TotaleDipendenteSoggetto)); }
        }

        int? totalealtrosoggetto;

        public int? TotaleAltroSoggetto
        {
            // The counterpart of TotaleDipendenteSoggetto. It holds only the three Altro Soggetto
            // inputs.
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoAltroDichiaranteSoggetto, RedditoAltroConiugeSoggetto, RedditoAltroFamiliariSoggetto });
            set { totalealtrosoggetto = value; OnPropertyChanged(nameof(TotaleAltroSoggetto));}
        }

        int? totalesoggetto;

        public int? TotaleSoggetto
        {
            // The grand Soggetto total is built from the two variant totals. Each read evaluates
            // both of them, so all six Soggetto inputs are read on every access.
            get=> SommaValori.Somma(new ObservableCollection<int?> { TotaleDipendenteSoggetto,TotaleAltroSoggetto});
            set { totalealtrosoggetto = value; OnPropertyChanged(nameof(TotaleAltroSoggetto)); }
        }

        int? totalefamiliariesente;

        public int? TotaleFamiliariEsente
        {
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoFamiliariEsente, RedditoAltroFamiliariEsente });
            set
            {
                totalefamiliariesente = value;
                OnPropertyChanged(nameof(TotaleFamiliariEsente));
            }
        }

        int? totaledipendenteesente;


        public int? TotaleDipendenteEsente
        {
            // The Esente version of TotaleDipendenteSoggetto, made from the three plain Esente
            // inputs.
            get => SommaValori.Somma(new ObservableCollection<int?> {RedditoDichiaranteEsente, RedditoConiugeEsente, RedditoFamiliariEsente }) ;
            set { totaledipendenteesente = value;OnPropertyChanged(nameof(TotaleDipendenteEsente)); }
        }

        int? totalealtroesente;

        public int? TotaleAltroEsente
        {
            // The Esente version of TotaleAltroSoggetto, made from the three Altro Esente inputs.
            get => SommaValori.Somma(new ObservableCollection<int?> { RedditoAltroDichiaranteEsente, RedditoAltroConiugeEsente, RedditoAltroFamiliariEsente });
            set
            {
                totalealtroesente = value;
                OnPropertyChanged(nameof(TotaleAltroEsente));
            }
        }

        int? totaleesente;


        public int? TotaleEsente
        {
            // The grand Esente total, built from TotaleDipendenteEsente and TotaleAltroEsente and
            // so covering all six Esente inputs.
            get => SommaValori.Somma(new ObservableCollection<int?> { TotaleDipendenteEsente, TotaleAltroEsente });
            set { totaleesente = value;OnPropertyChanged(nameof(TotaleEsente)); }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid reflects all three rules after any lookup. result only carries the
                // message for the requested column.
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string result = null;
                // Id 0 also counts as missing, so a record whose Id is still 0 reports itself as
                // invalid.
                if (this.Id == 0)
                {
                    IsValid = false;
                    // This comparison and the one for IdAnagrafica use literal strings rather than
                    // nameof. Renaming either property means updating these strings, or that
                    // column will not get its message.
                    if (columnName == "Id") result = obbligatorio;
                }
                if (this.IdAnagrafica == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAnagrafica") result = obbligatorio;
                }
                if (this.Anno== 0)
                {
                    IsValid = false;
                    if (columnName == nameof( Anno)) result = obbligatorio;
                }
                return result;
            }
        }


    }

}
