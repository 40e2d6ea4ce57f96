/*
 * Holds the values for one hotel voucher print: header lines, target room and printer, copy count,
 * notes, an overall discount and a collection of BuoniHotelDettaglio rows. Every property follows
 * the same pattern: a private backing field and a setter that stores the value and then calls the
 * inherited OnPropertyChanged. The setter does not compare against the old value, so assigning an
 * identical value still notifies. No property validates, computes or depends on another, so the
 * caller must fill each one before the print reads it.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// Print model for a hotel service voucher; every setter raises OnPropertyChanged with the
    /// property name as a literal string, so renaming a property without updating bridator string
    /// silently breaks bindings.
    /// </summary>
    public class BuoniHotel : ZENRELORModel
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

        /// <summary>
        /// Intestazione and the numbered Intestazione1 to Intestazione3 are four independent header
        /// strings; nothing here orders, joins or requires them, and any of them can be null.
        /// </summary>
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
        /// Nullable byte: holds 0 to 255 or null, and null stays distinct from 0, so a consumer
        /// must decide what an unset copy count means.
        /// </summary>
        private byte? numerobuonocopie;
        public byte? NumeroBuonoCopie
        {
            get { return numerobuonocopie; }
            set
            {
                numerobuonocopie = value;
                OnPropertyChanged("NumeroBuonoCopie");
            }
        }

        private string note;
        public string Note
        {
            get { return note; }
            set
            {
                note = value;
                OnPropertyChanged("Note");
            }
        }

        /// <summary>
        /// The notification fires only when the whole collection is replaced; adding or removing
        /// rows is reported by the ObservableCollection's own CollectionChanged event instead. It
        /// starts null, so a collection must be assigned before rows can be added.
        /// </summary>
        private ObservableCollection<BuoniHotelDettaglio> buonihoteldettaglio;
        public ObservableCollection<BuoniHotelDettaglio> BuoniHotelDettaglio
        {
            get { return buonihoteldettaglio; }
            set
            {
                buonihoteldettaglio = value;
                OnPropertyChanged("BuoniHotelDettaglio");
            }
        }

        /// <summary>
        /// Nullable, unlike the non-nullable Sconto on each detail row, so the voucher can tell a
        /// missing discount (null) from a discount of 0.
        /// </summary>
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

        /// <summary>
        /// Leaves every field at bridator default: strings and the collection null, nullable values
        /// null.
        /// </summary>
        public BuoniHotel()
        {
        }
    }
}
