/*
 * Holds one structure record: description, TipoEsercizio and Categoria strings, company and
 * activity keys in both nullable and plain form, ComuneSede and ProvinciaSede, and several code
 * strings. Each setter stores its value and raises change notification through the inherited
 * OnPropertyChanged. The class has no validation and no derived state, so every property holds
 * exactly what was last assigned.
 */
using Libreria;
using System;

namespace Addebiti.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        int id;
        string descrizione;
        string tipoesercizio;
        string categoria;
        /// <summary>
        /// Nullable Int16 key: null when unassigned, range -32768 to 32767 otherwise.
        /// </summary>
        Int16? idazienda;
        /// <summary>
        /// Nullable int key: null when unassigned.
        /// </summary>
        int? idattivita;
        string comunesede;
        /// <summary>
        /// Plain ints hold 0 until assigned, unlike IdAzienda and IdAttivita, which hold null; the
        /// class keeps no link between the nullable keys and these codes.
        /// </summary>
        int codiceazienda;
        int codiceattivita;
        string provinciasede;
        /// <summary>
        /// Free strings with no length limit or check in this class; null until assigned.
        /// </summary>
        string codiceinvioistat;
        string codiceivatassasoggiorno;
        string tipostampacorrispettivi;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string TipoEsercizio
        {
            get
            {
                return tipoesercizio;
            }

            set
            {
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }

        public string Categoria
        {
            get
            {
                return categoria;
            }

            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }

        /// <summary>
        /// Setting IdAzienda does not change CodiceAzienda, and setting IdAttivita does not change
        /// CodiceAttivita.
        /// </summary>
        public Int16? IdAzienda
        {
            get
            {
                return idazienda;
            }

            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        public int? IdAttivita
        {
            get
            {
                return idattivita;
            }

            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        public string ComuneSede
        {
            get
            {
                return comunesede;
            }

            set
            {
                comunesede = value;
                OnPropertyChanged("ComuneSede");
            }
        }

        public int CodiceAzienda
        {
            get
            {
                return codiceazienda;
            }

            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }

        public int CodiceAttivita
        {
            get
            {
                return codiceattivita;
            }

            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        public string ProvinciaSede
        {
            get
            {
                return provinciasede;
            }

            set
            {
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }

        public string CodiceInvioIstat
        {
            get
            {
                return codiceinvioistat;
            }

            set
            {
                codiceinvioistat = value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }

        public string CodiceIvaTassaSoggiorno
        {
            get
            {
                return codiceivatassasoggiorno;
            }

            set
            {
                codiceivatassasoggiorno = value;
                OnPropertyChanged("CodiceIvaTassaSoggiorno");
            }
        }

        public string TipoStampaCorrispettivi
        {
            get
            {
                return tipostampacorrispettivi;
            }

            set
            {
                tipostampacorrispettivi = value;
                OnPropertyChanged("TipoStampaCorrispettivi");
            }
        }
    }

}
