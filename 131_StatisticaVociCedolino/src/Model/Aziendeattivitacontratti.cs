/*
 * Pairs an Id with a contract id as a bindable model; both setters raise change notification under
 * the property's own name.
 */
using Libreria;

namespace StatisticaVociCedolino.Model
{
    public class Aziendeattivitacontratti: ZENRELORModel
    {
        private int id;
        private int idcontratto;

        public int Id {
            get {
                return id;
            }
            set {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// IdContratto is a plain int, so an unset link reads 0 rather than null.
        /// </summary>
        public int IdContratto {
            get {
                return idcontratto;
            }
            set {
                idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }
    }
}
