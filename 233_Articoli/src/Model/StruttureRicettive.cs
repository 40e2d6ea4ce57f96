/*
 * Editable StruttureRicettive record: each property has a backing field and a setter that raises
 * OnPropertyChanged with its own name. There is no IDataErrorInfo, so no field is validated here.
 * IdAzienda is a nullable short while IdAttivita is a nullable int.
 */
using System;
using Libreria;

namespace Articoli.Model
{
    public class StruttureRicettive : ZENRELORModel
    {
        #region Campi

        private int id;
        private string descrizione;
        /// <summary>
        /// Declared as System.String, the same type as the string fields beside it.
        /// </summary>
        private String tipoesercizio;
        private string categoria;
        private short? idazienda;
        private int? idattivita;
        private string codiceinvioistat;
        /// <summary>
        /// Both tax values are nullable, so an unset value stays null rather than 0; nothing here
        /// combines the amount with the night limit.
        /// </summary>
        private decimal? importotassasoggiorno;
        private int? maxpernottitassasoggiorno;

        #endregion Campi

        #region Proprietà

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set
            {
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }
        public string Categoria
        {
            get { return categoria; }
            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }
        public short? IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        public int? IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }
        /// <summary>
        /// CodiceInvioIstat is plain text with no format or length check.
        /// </summary>
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set
            {
                codiceinvioistat = value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }
        public decimal? ImportoTassaSoggiorno
        {
            get { return importotassasoggiorno; }
            set
            {
                importotassasoggiorno = value;
                OnPropertyChanged("ImportoTassaSoggiorno");
            }
        }
        public int? MaxPernottiTassaSoggiorno
        {
            get { return maxpernottitassasoggiorno; }
            set
            {
                maxpernottitassasoggiorno = value;
                OnPropertyChanged("MaxPernottiTassaSoggiorno");
            }
        }

        #endregion Proprietà
    }
}
