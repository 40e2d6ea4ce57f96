/*
 * Models one account row of a template with change-notified properties and required-field
 * validation. The properties after the Logica marker hold descriptions, related ids, a
 * DescrizioneTipo derived from TipoConto, and a nested list of Modellicontabilicontipaghe entries.
 * Inside the model, IdPianoConti uses 0 for an absent link, which matches how the provider
 * converts it to and from a database null.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Modellicontabili.Model
{
    public class Modellicontabiliconti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idmodellocontabili;
        public int IdModellocontabili
        {
            get => idmodellocontabili;
            set
            {
                idmodellocontabili = value;
                OnPropertyChanged("IdModellocontabili");
            }
        }

        private int? idpianoconti;

        /// <summary>
        /// Here 0 means no link: GetModelloConti maps a database null to 0, and
        /// AggiornaModelloConti maps 0 back to null before saving.
        /// </summary>
        public int? IdPianoConti
        {
            get => idpianoconti;
            set
            {
                idpianoconti = value;
                OnPropertyChanged("IdPianoConti");
            }
        }

        private string tiporigo;
        [LunghezzaMax(2)]
        public string TipoRigo
        {
            get => tiporigo;
            set
            {
                tiporigo = value;
                OnPropertyChanged("TipoRigo");
            }
        }

        private int rigo;

        [CifreIntere(3)]
        public int Rigo
        {
            get => rigo;
            set
            {
                rigo = value;
                OnPropertyChanged("Rigo");
            }
        }

        private string segno;
        [LunghezzaMax(1)]
        public string Segno
        {
            get => segno;
            set
            {
                segno = value;
                OnPropertyChanged("Segno");
            }
        }

        private string tipoconto;
        [LunghezzaMax(1)]
        public string TipoConto
        {
            get => tipoconto;
            set
            {
                tipoconto = value;
                OnPropertyChanged("TipoConto");
            }
        }

        private int? idscheda;
        public int? IdScheda
        {
            get => idscheda;
            set
            {
                idscheda = value;
                OnPropertyChanged("IdScheda");
            }
        }

        private bool? swbloccosegnopaghe;
        public bool? swBloccoSegnoPaghe
        {
            get => swbloccosegnopaghe;
            set
            {
                swbloccosegnopaghe = value;
                OnPropertyChanged("swBloccoSegnoPaghe");
            }
        }

        //Gestione errori dei dati
        public string Error => null;
        /// <summary>
        /// The required fields are a non-zero IdModellocontabili and Rigo and a non-empty Segno and
        /// TipoConto. IsValid is recomputed for all four on each lookup, so it stays false while
        /// any of them is missing, even when the column asked about is filled. A row added before
        /// its template has a saved Id therefore stays invalid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                if (IdModellocontabili == 0)
                {
                    IsValid = false;
                    if (columnName == "IdModellocontabili") risultato = errore;
                }
                if (Rigo == 0)
                {
                    IsValid = false;
                    if (columnName == "Rigo") risultato = errore;
                }
                if (string.IsNullOrEmpty(Segno))
                {
                    IsValid = false;
                    if (columnName == "Segno") risultato = errore;
                }
                if (string.IsNullOrEmpty(TipoConto))
                {
                    IsValid = false;
                    if (columnName == "TipoConto") risultato = errore;
                }

                return risultato;
            }
        }

        //Logica
        private int struttura;
        public int Struttura
        {
            get => struttura;
            set
            {
                struttura = value;
                OnPropertyChanged("Struttura");
            }
        }

        private string descrizionetiporigo;
        public string DescrizioneTipoRigo
        {
            get => descrizionetiporigo;
            set
            {
                descrizionetiporigo = value;
                OnPropertyChanged("DescrizioneTipoRigo");
            }
        }

        private int? idconto;
        public int? IdConto
        {
            get => idconto;
            set
            {
                idconto = value;
                OnPropertyChanged("IdConto");
            }
        }

        private int? idclifor;
        public int? IdClifor
        {
            get => idclifor;
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        private string descrizionetipo;
        /// <summary>
        /// Computed from TipoConto on every read: C, F, S and G give Cliente, Fornitore, Socio and
        /// Scheda contabile, and any other value gives an empty string. A value assigned through
        /// the setter raises the notification, but the next read replaces it with the computed one.
        /// </summary>
        public string DescrizioneTipo
        {
            get
            {
                descrizionetipo = string.Empty;
                switch (TipoConto)
                {
                    case "C":
                        descrizionetipo = "Cliente";
                        break;
                    case "F":
                        descrizionetipo = "Fornitore";
                        break;
                    case "S":
                        descrizionetipo = "Socio";
                        break;
                    case "G":
                        descrizionetipo = "Scheda contabile";
                        break;
                }
                return descrizionetipo;
            }
            set
            {
                descrizionetipo = value;
                OnPropertyChanged("DescrizioneTipo");
            }
        }

        private string descrizioneconto;
        public string DescrizioneConto
        {
            get => descrizioneconto;
            set
            {
                descrizioneconto = value;
                OnPropertyChanged("DescrizioneConto");
            }
        }

        /// <summary>
        /// Holds the nested ListaPaghe entries, each validated on its own CodiceProspettoPaghe; it
        /// is null until assigned.
        /// </summary>
        private ObservableCollection<Modellicontabilicontipaghe> listapaghe;
        public ObservableCollection<Modellicontabilicontipaghe> ListaPaghe
        {
            get => listapaghe;
            set
            {
                listapaghe = value;
                OnPropertyChanged("ListaPaghe");
            }
        }
    }


}
