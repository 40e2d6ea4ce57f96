/*
 * Bindable Strutturericettive record of Id, Descrizione and two integer codes. Each setter stores
 * its value and calls OnPropertyChanged with the property's own name, with no checks.
 */
using Libreria;
namespace GestionePuntiAddebitoStatistiche.Model
{
    /// <summary>
    /// Lodging facility lookup record carrying bridator company and activity codes.
    /// </summary>
    public class Strutturericettive : ZENRELORModel
    {
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// CodiceAzienda and CodiceAttivita are int, so leading zeros cannot be kept and an unset
        /// code reads 0.
        /// </summary>
        public int CodiceAzienda
        {
            get => codiceazienda;
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }
        public int CodiceAttivita
        {
            get => codiceattivita;
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        int id;
        string descrizione;
        int codiceazienda;
        int codiceattivita;
    }
}
