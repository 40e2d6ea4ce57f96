/*
 * Holds the filter and summary state of a statistics screen as bindable properties: three dates,
 * selections held as Risorse, Servizi and Tabelle objects, two integer totals, the list behind a
 * combo of Puntiaddebito items, and a Visibility value. Every property follows one pattern: the
 * getter returns a private field, and the setter stores the value and calls the inherited
 * OnPropertyChanged with the property's own name. No setter compares or checks its value.
 * Assigning the same value again still makes the call, and null is accepted for every
 * reference-type property.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using System.Windows;
namespace GestionePuntiAddebitoStatistiche.Model
{
    public class GestionePuntiAddebitoStatistiche : ZENRELORModel
    {
        public DateTime DataLavoro
        {
            get => datalavoro;
            set
            {
                datalavoro = value;
                OnPropertyChanged("DataLavoro");
            }
        }
        /// <summary>
        /// DallaData and AllaData are set independently, and neither setter checks that DallaData
        /// is not after AllaData, so any ordering rule belongs to whatever reads them.
        /// </summary>
        public DateTime DallaData
        {
            get => dalladata;
            set
            {
                dalladata = value;
                OnPropertyChanged("DallaData");
            }
        }
        public DateTime AllaData
        {
            get => alladata;
            set
            {
                alladata = value;
                OnPropertyChanged("AllaData");
            }
        }
        /// <summary>
        /// Holds a whole Risorse record rather than only its Id, so a reader gets Codice and
        /// Descrizione along with the links.
        /// </summary>
        public Risorse Risorsa
        {
            get => risorsa;
            set
            {
                risorsa = value;
                OnPropertyChanged("Risorsa");
            }
        }
        public Tabelle Reparto
        {
            get => reparto;
            set
            {
                reparto = value;
                OnPropertyChanged("Reparto");
            }
        }
        public Tabelle GruppoMerceologico
        {
            get => gruppomerceologico;
            set
            {
                gruppomerceologico = value;
                OnPropertyChanged("GruppoMerceologico");
            }
        }
        /// <summary>
        /// Kept in a field of its own, separate from GruppoMerceologico; nothing here stops both
        /// from referring to the same entry.
        /// </summary>
        public Tabelle GruppoMerceologicoEscluso
        {
            get => gruppomerceologicoescluso;
            set
            {
                gruppomerceologicoescluso = value;
                OnPropertyChanged("GruppoMerceologicoEscluso");
            }
        }
        /// <summary>
        /// Servizi carries its own nullable IdGrupppoMerceologico, and this model does not relate
        /// that value to GruppoMerceologico.
        /// </summary>
        public Servizi Servizio
        {
            get => servizio;
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }
        public Tabelle TipoStampa
        {
            get => tipostampa;
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }
        public Tabelle OrdineStampa
        {
            get => ordinestampa;
            set
            {
                ordinestampa = value;
                OnPropertyChanged("OrdineStampa");
            }
        }
        /// <summary>
        /// Plain int with no range check, so a negative value is stored as given.
        /// </summary>
        public int TotaleCoperti
        {
            get => totalecoperti;
            set
            {
                totalecoperti = value;
                OnPropertyChanged("TotaleCoperti");
            }
        }
        public int TotaleOccupati
        {
            get => totaleoccupati;
            set
            {
                totaleoccupati = value;
                OnPropertyChanged("TotaleOccupati");
            }
        }
        public Tabelle Canale
        {
            get => canale;
            set
            {
                canale = value;
                OnPropertyChanged("Canale");
            }
        }
        public Tabelle TipoFood
        {
            get => tipofood;
            set
            {
                tipofood = value;
                OnPropertyChanged("TipoFood");
            }
        }
        public Tabelle Pasto
        {
            get => pasto;
            set
            {
                pasto = value;
                OnPropertyChanged("Pasto");
            }
        }
        /// <summary>
        /// Only replacing the whole list goes through this setter. Adding or removing items on the
        /// existing ObservablePuntiAddebitoList is reported by the collection's own
        /// CollectionChanged event instead.
        /// </summary>
        public ObservablePuntiAddebitoList ListaPuntiAddebitoCombo
        {
            get => listapuntiaddebitocombo;
            set
            {
                listapuntiaddebitocombo = value;
                OnPropertyChanged("ListaPuntiAddebitoCombo");
            }
        }
        /// <summary>
        /// A WPF Visibility enum whose default, value 0, is Visible, so the backing field reads
        /// Visible until something assigns Hidden or Collapsed.
        /// </summary>
        public Visibility swEscludiGMIsVisible
        {
            get => swescludigmisvisible;
            set
            {
                swescludigmisvisible = value;
                OnPropertyChanged("swEscludiGMIsVisible");
            }
        }

        /// <summary>
        /// Backing fields start at their type defaults: DateTime.MinValue for the dates, 0 for the
        /// totals, and null for the lookups and the list, so ListaPuntiAddebitoCombo is null until
        /// it is assigned.
        /// </summary>
        DateTime datalavoro;
        DateTime dalladata;
        DateTime alladata;
        Risorse risorsa;
        Tabelle reparto;
        Tabelle gruppomerceologico;
        Tabelle gruppomerceologicoescluso;
        Servizi servizio;
        Tabelle tipostampa;
        Tabelle ordinestampa;
        int totalecoperti;
        int totaleoccupati;
        Tabelle canale;
        Tabelle tipofood;
        Tabelle pasto;
        ObservablePuntiAddebitoList listapuntiaddebitocombo;
        Visibility swescludigmisvisible;

    }
}
