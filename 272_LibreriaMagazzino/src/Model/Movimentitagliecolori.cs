/*
 * Bindable row whose setters store a field and call OnPropertyChanged with the property name. The
 * IDataErrorInfo indexer requires IdMovimentiMagazzinoArticoli, IdTaglia, IdColore and Quantita
 * all to be nonzero. Each call rechecks all four, updates the inherited IsValid flag for the whole
 * object and returns the message only for the queried column.
 */
using System.ComponentModel;
using Libreria;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using System.Linq.Expressions;

using GestioneAnagrafica.Model;

namespace LibreriaMagazzino.Model
{
    public class Movimentitagliecolori : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        private int idmovimentimagazzinoarticoli;

        private int idtaglia;

        private int idcolore;

        /// <summary>
        /// Plain int, so it reads 0 until set, and 0 fails validation.
        /// </summary>
        private int quantita;

        public int Id
        {

            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }

        public int IdMovimentiMagazzinoArticoli
        {

            get { return idmovimentimagazzinoarticoli; }
            set
            {
                idmovimentimagazzinoarticoli = value;
                OnPropertyChanged("IdMovimentiMagazzinoArticoli");
            }

        }

        public int IdTaglia
        {

            get { return idtaglia; }
            set
            {
                idtaglia = value;
                OnPropertyChanged("IdTaglia");
            }

        }

        public int IdColore
        {

            get { return idcolore; }
            set
            {
                idcolore = value;
                OnPropertyChanged("IdColore");
            }

        }

        [CifreIntere(5)]
        public int Quantita
        {

            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }

        }

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null; errors are reported per column only.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Example: with IdTaglia 3, IdColore 0, Quantita 2 and the link id set, asking for
        /// "IdTaglia" returns null, asking for "IdColore" returns the message, and IsValid is false
        /// after either call.
        /// </summary>
        public string this[string columnName]
        {

            get
            {
                // Indica che nella classe non è presente alcun errore
                IsValid = true;

                // Variabili d'appoggio
                string szMsgCampoObbligatorio = "Campo obbligatorio";
                string szErrore = null;

                #region Tooltip Features

                // An id of 0 is the int default, so unassigned ids fail.
                if (IdMovimentiMagazzinoArticoli == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMovimentiMagazzinoArticoli")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (IdTaglia == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTaglia")
                        szErrore = szMsgCampoObbligatorio;
                }

                if (IdColore == 0)
                {
                    IsValid = false;
                    if (columnName == "IdColore")
                        szErrore = szMsgCampoObbligatorio;
                }

                // Only exactly 0 fails; a negative quantity passes this check.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        szErrore = szMsgCampoObbligatorio;
                }

                #endregion

                // At most one branch matches columnName, so the result is a single message or
                // null.
                return szErrore;
            }

        }

        #endregion
    }
}
