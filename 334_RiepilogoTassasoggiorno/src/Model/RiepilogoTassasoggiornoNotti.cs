/*
 * Holds one row of a stay-length summary: Durata with its display text, then guest and night
 * counts split into three groups marked by the suffixes _nores, _nores_eccedenti and _res. Each
 * setter stores the value and passes the property name as a literal to the inherited
 * OnPropertyChanged. The six counts are nullable ints, so a group with no figure can be null
 * instead of 0.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    public class RiepilogoTassasoggiornoNotti : ZENRELORModel
    {
        /// <summary>
        /// Durata and DescrizioneDurata are set independently; changing Durata does not rewrite its
        /// text.
        /// </summary>
        private int durata;
        private string descrizionedurata;
        /// <summary>
        /// Each group is a pair of guest and night counts; no setter keeps the pair consistent, so
        /// Ospiti_res 2 with Pernotti_res 0 is accepted.
        /// </summary>
        private int? ospiti_nores;
        private int? pernotti_nores;
        /// <summary>
        /// The property name spells Eccedenti with a capital E, unlike bridator field, and the
        /// notification string uses the same spelling as the property.
        /// </summary>
        private int? ospiti_nores_eccedenti;
        private int? pernotti_nores_eccedenti;
        private int? ospiti_res;
        private int? pernotti_res;

        public int Durata
        {
            get { return durata; }
            set
            {
                durata = value;
                OnPropertyChanged("Durata");
            }
        }

        public string DescrizioneDurata
        {
            get { return descrizionedurata; }
            set
            {
                descrizionedurata = value;
                OnPropertyChanged("DescrizioneDurata");
            }
        }

        public int? Ospiti_nores
        {
            get { return ospiti_nores; }
            set
            {
                ospiti_nores = value;
                OnPropertyChanged("Ospiti_nores");
            }
        }

        public int? Pernotti_nores
        {
            get { return pernotti_nores; }
            set
            {
                pernotti_nores = value;
                OnPropertyChanged("Pernotti_nores");
            }
        }

        public int? Ospiti_nores_Eccedenti
        {
            get { return ospiti_nores_eccedenti; }
            set
            {
                ospiti_nores_eccedenti = value;
                OnPropertyChanged("Ospiti_nores_Eccedenti");
            }
        }

        public int? Pernotti_nores_Eccedenti
        {
            get { return pernotti_nores_eccedenti; }
            set
            {
                pernotti_nores_eccedenti = value;
                OnPropertyChanged("Pernotti_nores_Eccedenti");
            }
        }


        public int? Ospiti_res
        {
            get { return ospiti_res; }
            set
            {
                ospiti_res = value;
                OnPropertyChanged("Ospiti_res");
            }
        }

        public int? Pernotti_res
        {
            get { return pernotti_res; }
            set
            {
                pernotti_res = value;
                OnPropertyChanged("Pernotti_res");
            }
        }
    }
}
