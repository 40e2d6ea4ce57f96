/*
 * Describes a restaurant order ticket for printing: destination room and printer, four header
 * lines, a flag, cover, service, discount and deposit amounts, a collection of
 * ComandaRistoranteDettaglio rows and a free info string. Its first seven properties mirror
 * BuoniHotel, but the two classes share nothing beyond ZENRELORModel, so a change to one is not
 * reflected in the other. Every setter stores the value and then calls OnPropertyChanged with the
 * property name, unconditionally.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace LibreriaModelStampe.Model
{
    public class ComandaRistorante : ZENRELORModel
    {
        private string tipo;
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        private string sala;
        public string Sala
        {
            get { return sala; }
            set
            {
                sala = value;
                OnPropertyChanged("Sala");
            }
        }

        private string stampante;
        public string Stampante
        {
            get { return stampante; }
            set
            {
                stampante = value;
                OnPropertyChanged("Stampante");
            }
        }

        private string intestazione;
        public string Intestazione
        {
            get { return intestazione; }
            set
            {
                intestazione = value;
                OnPropertyChanged("Intestazione");
            }
        }

        private string intestazione1;
        public string Intestazione1
        {
            get { return intestazione1; }
            set
            {
                intestazione1 = value;
                OnPropertyChanged("Intestazione1");
            }
        }

        private string intestazione2;
        public string Intestazione2
        {
            get { return intestazione2; }
            set
            {
                intestazione2 = value;
                OnPropertyChanged("Intestazione2");
            }
        }

        private string intestazione3;
        public string Intestazione3
        {
            get { return intestazione3; }
            set
            {
                intestazione3 = value;
                OnPropertyChanged("Intestazione3");
            }
        }

        /// <summary>
        /// Starts false and is only stored and notified here; the class attaches no behaviour to
        /// it.
        /// </summary>
        private bool swmodificacomanda;
        public bool swModificaComanda
        {
            get { return swmodificacomanda; }
            set
            {
                swmodificacomanda = value;
                OnPropertyChanged("swModificaComanda");
            }
        }

        /// <summary>
        /// The four amounts are nullable and independent: none is added to the detail rows or to
        /// each other here, and for each one null is kept apart from 0.
        /// </summary>
        private decimal? coperto;
        public decimal? Coperto
        {
            get { return coperto; }
            set
            {
                coperto = value;
                OnPropertyChanged("Coperto");
            }
        }

        /// <summary>
        /// A nullable decimal here, whereas ComandaRistoranteDettaglio.Servizio is a string, so the
        /// same name carries an amount on the ticket and text on a row.
        /// </summary>
        private decimal? servizio;
        public decimal? Servizio
        {
            get { return servizio; }
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }

        private decimal? sconto;
        public decimal? Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
            }
        }

        private decimal? acconto;
        public decimal? Acconto
        {
            get { return acconto; }
            set
            {
                acconto = value;
                OnPropertyChanged("Acconto");
            }
        }

        /// <summary>
        /// Replacing the collection notifies through this setter; changes to individual rows reach
        /// bindings through the collection's CollectionChanged event and each row's own setters. It
        /// is null until assigned.
        /// </summary>
        private ObservableCollection<ComandaRistoranteDettaglio> comandaristorantedettaglio;
        public ObservableCollection<ComandaRistoranteDettaglio> ComandaRistoranteDettaglio
        {
            get { return comandaristorantedettaglio; }
            set
            {
                comandaristorantedettaglio = value;
                OnPropertyChanged("ComandaRistoranteDettaglio");
            }
        }

        private string info;
        public string Info
        {
            get { return info; }
            set
            {
                info = value;
                OnPropertyChanged("Info");
            }
        }
    }
}
