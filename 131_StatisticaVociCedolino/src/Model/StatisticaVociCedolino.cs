/*
 * Holds the report's filter choices for binding: company, activity, worker, item, several
 * table-backed selections, a month range and the year. Each property is a field plus a setter that
 * stores the value and then raises change notification. Each setter touches only its own field, so
 * changing Azienda leaves Attivita and Dipendente as they were.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;

namespace StatisticaVociCedolino.Model
{
    /// <summary>
    /// Report filters bound to the screen. Each setter raises change notification under the
    /// property's own name, so renaming a property means renaming bridator string too.
    /// </summary>
    public class StatisticaVociCedolino: ZENRELORModel
    {
		private Aziende azienda;
		private Aziendeattivita attivita;
        private Dipendenti dipendente;
        /// <summary>
        /// TipoVoce, TipoValore, OrdineStampa and CentroCosto each hold a whole Tabelle entry from
        /// Libreria.GestioneTabelle, so bindings get the entry itself rather than a bare code.
        /// </summary>
        private Tabelle tipovoce;
        private Tabelle tipovalore;
        /// <summary>
        /// DalMese and AlMese are Int16 values stored as given, with no range or order check, so a
        /// start month after the end month reaches readers unchanged.
        /// </summary>
        private Int16 dalmese;
        private Int16 almese;
        /// <summary>
        /// AnnoCorrente reads 0 until set, since int fields start at zero.
        /// </summary>
        private int annocorrente;
        /// <summary>
        /// Reference-typed selections such as Voce, Azienda and Dipendente start null until they
        /// are assigned.
        /// </summary>
        private Vocipaga voce;
        private Tabelle ordinestampa;
        private Tabelle centrocosto;


        public Aziende Azienda {
			get {
				return azienda;
			}
			set {
				azienda = value;
				OnPropertyChanged("Azienda");
			}
		}

        public Aziendeattivita Attivita {
            get {
                return attivita;
            }
            set {
                attivita = value;
                OnPropertyChanged("Attivita");
            }
        }

        public Dipendenti Dipendente {
            get {
                return dipendente;
            }
            set {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }

        public Tabelle TipoVoce {
            get {
                return tipovoce;
            }
            set {
                tipovoce = value;
                OnPropertyChanged("TipoVoce");
            }
        }

        public Tabelle TipoValore {
            get {
                return tipovalore;
            }
            set {
                tipovalore = value;
                OnPropertyChanged("TipoValore");
            }
        }

        public Int16 DalMese {
            get {
                return dalmese;
            }
            set {
                dalmese = value;
                OnPropertyChanged("DalMese");
            }
        }

        public Int16 AlMese {
            get {
                return almese;
            }
            set {
                almese = value;
                OnPropertyChanged("AlMese");
            }
        }

        public int AnnoCorrente {
            get {
                return annocorrente;
            }
            set {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        public Vocipaga Voce {
            get {
                return voce;
            }
            set {
                voce = value;
                OnPropertyChanged("Voce");
            }
        }

        public Tabelle OrdineStampa {
            get {
                return ordinestampa;
            }
            set {
                ordinestampa = value;
                OnPropertyChanged("OrdineStampa");
            }
        }

        public Tabelle CentroCosto {
            get {
                return centrocosto;
            }
            set {
                centrocosto = value;
                OnPropertyChanged("CentroCosto");
            }
        }

    }
}
