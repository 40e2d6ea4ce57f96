/*
 * Describes a sellable service of a company: identifiers, code, descriptions, sale price and unit
 * of measure. Each setter raises OnPropertyChanged with its property's own name so bound views
 * refresh. The view model loads these as Servizi for the current studio's company, and picking one
 * in the movement window copies PrezzoVendita into the movement's Valore.
 */
using Libreria;

namespace MovimentiParcellazione.Model
{
    public class Articoli:ZENRELORModel
    {
        int id;
        public int Id {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
                }

        /// <summary>
        /// Named IdAziende here, unlike IdAzienda on Studio and Movimentiparcellazione, so bindings
        /// must use this exact name.
        /// </summary>
        short idaziende;
        public short IdAziende {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
                }

        string codice;
        [LunghezzaMax(18)]
        public string Codice {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
                }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
                }

        string descrizioneaggiuntiva;
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva {
            get { return descrizioneaggiuntiva; }
            set
            {
                descrizioneaggiuntiva = value;
                OnPropertyChanged("DescrizioneAggiuntiva");
            }
                }

        decimal? prezzovendita;
        /// <summary>
        /// The price is declared with CifreIntere 7 and CifreDecimali 6, while
        /// Movimentiparcellazione.Valore, which receives it, is declared with 6 and 2.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoVendita {
            get { return prezzovendita; }
            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
                }

        string unitamisura;
        public string UnitaMisura {
            get { return unitamisura; }
            set
            {
                unitamisura = value;
                OnPropertyChanged("UnitaMisura");
            }
                }

    }
}
