/*
 * Bindable article row that extends ZENRELORModel and keeps each value in a private backing field.
 * Each setter stores its value and then calls the inherited OnPropertyChanged with the property's
 * own name. The properties are not linked to one another, and no value is computed here. The
 * setters have no equality check, so every assignment calls OnPropertyChanged, even when the value
 * is unchanged.
 */
using Libreria;

namespace CreazioneOrdini.Model
{
    public class ListaArticoli : ZENRELORModel
    {
        /// <summary>
        /// Backing field for Selezione; it starts false, so a new row stays unselected until the
        /// setter is called.
        /// </summary>
        private bool selezione;
        public bool Selezione
        {
            get
            {
                return selezione;
            }

            set
            {
                // The field is written before the notification, so anything reacting to
                // OnPropertyChanged reads the new value through the getter.
                selezione = value;
                // nameof keeps the passed name in step with the property if it is renamed; every
                // setter below repeats this pattern.
                OnPropertyChanged(nameof(Selezione));
            }
        }

        private int idarticolo;

        public int IdArticolo
        {
            get
            {
                return idarticolo;
            }

            set
            {
                idarticolo = value;
                OnPropertyChanged(nameof(IdArticolo));
            }
        }

        private string codice;

        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        private string descrizione;

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        private string produttore;

        public string Produttore
        {
            get
            {
                return produttore;
            }

            set
            {
                produttore = value;
                OnPropertyChanged(nameof(Produttore));
            }
        }

        private string unitamisura;

        public string UnitaMisura
        {
            get
            {
                return unitamisura;
            }

            set
            {
                unitamisura = value;
                OnPropertyChanged(nameof(UnitaMisura));
            }
        }

        /// <summary>
        /// The decimal quantity fields from here on default to 0m, not null, so an unset quantity
        /// cannot be told apart from a real zero.
        /// </summary>
        private decimal esistenza;

        public decimal Esistenza
        {
            get
            {
                return esistenza;
            }

            set
            {
                esistenza = value;
                OnPropertyChanged(nameof(Esistenza));
            }
        }

        private decimal ordinifornitore;

        public decimal OrdiniFornitore
        {
            get
            {
                return ordinifornitore;
            }

            set
            {
                ordinifornitore = value;
                OnPropertyChanged(nameof(OrdiniFornitore));
            }
        }

        private decimal impegnicliente;

        public decimal ImpegniCliente
        {
            get
            {
                return impegnicliente;
            }

            set
            {
                impegnicliente = value;
                OnPropertyChanged(nameof(ImpegniCliente));
            }
        }

        /// <summary>
        /// Disponibilita is stored as given; nothing here derives it from Esistenza,
        /// OrdiniFornitore or ImpegniCliente, so those values agree only if the code that fills the
        /// row keeps them in step.
        /// </summary>
        private decimal disponibilita;

        public decimal Disponibilita
        {
            get
            {
                return disponibilita;
            }

            set
            {
                disponibilita = value;
                OnPropertyChanged(nameof(Disponibilita));
            }
        }

        private decimal scortaminima;

        public decimal ScortaMinima
        {
            get
            {
                return scortaminima;
            }

            set
            {
                scortaminima = value;
                OnPropertyChanged(nameof(ScortaMinima));
            }
        }

        private decimal scortamassimaordini;

        public decimal ScortaMassimaOrdini
        {
            get
            {
                return scortamassimaordini;
            }

            set
            {
                scortamassimaordini = value;
                OnPropertyChanged(nameof(ScortaMassimaOrdini));
            }
        }

        private decimal marginescorta;

        public decimal MargineScorta
        {
            get
            {
                return marginescorta;
            }

            set
            {
                marginescorta = value;
                OnPropertyChanged(nameof(MargineScorta));
            }
        }

        /// <summary>
        /// Nullable, unlike IdArticolo: an unset IdFornitore reads as null, whereas an int field
        /// would default to 0.
        /// </summary>
        private int? idfornitore;

        public int? IdFornitore
        {
            get
            {
                return idfornitore;
            }

            set
            {
                idfornitore = value;
                OnPropertyChanged(nameof(IdFornitore));
            }
        }

        /// <summary>
        /// Nullable int, while QuantitaDaOrdinare is decimal; in a C# comparison such as 5m &lt;
        /// LottoMinimoOrdinabile the int? is lifted, and a null value makes the result false rather
        /// than throwing.
        /// </summary>
        private int? lottominimoordinabile;

        public int? LottoMinimoOrdinabile
        {
            get
            {
                return lottominimoordinabile;
            }

            set
            {
                lottominimoordinabile = value;
                OnPropertyChanged(nameof(LottoMinimoOrdinabile));
            }
        }

        /// <summary>
        /// Stored as assigned like the rest; nothing in this class rounds it or checks it against
        /// ScortaMinima, ScortaMassimaOrdini or LottoMinimoOrdinabile.
        /// </summary>
        private decimal quantitadaordinare;

        public decimal QuantitaDaOrdinare
        {
            get
            {
                return quantitadaordinare;
            }

            set
            {
                quantitadaordinare = value;
                OnPropertyChanged(nameof(QuantitaDaOrdinare));
            }
        }

    }
}
