/*
 * Editable parameter row made of an Id, TipoTabella, Codice, Descrizione and Valori; each property
 * stores its value and then raises OnPropertyChanged. LunghezzaMax attributes declare 10, 20, 50
 * and 999 as the string limits. IDataErrorInfo validation requires only TipoTabella and Valori,
 * and it updates the inherited IsValid flag on each indexer call.
 */
using System;
using System.ComponentModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace LibreriaMagazzino.Model
{
    public class Tabellaparametri : ZENRELORModel, IDataErrorInfo
    {
        private int id;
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
        private string tipotabella;
        /// <summary>
        /// The length limit is attribute metadata; the setter stores longer strings unchanged.
        /// </summary>
        [LunghezzaMax(10)]
        public string TipoTabella
        {
            get
            {
                return tipotabella;
            }
            set
            {
                tipotabella = value;
                OnPropertyChanged("TipoTabella");
            }
        }
        private string codice;
        [LunghezzaMax(20)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;
        [LunghezzaMax(50)]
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
        private string valori;
        [LunghezzaMax(999)]
        public string Valori
        {
            get
            {
                return valori;
            }
            set
            {
                valori = value;
                OnPropertyChanged("Valori");
            }
        }

        /// <summary>
        /// Always null, so only the indexer reports errors.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Codice and Descrizione are never checked, so an empty Codice passes validation.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so IsValid depends only on the current TipoTabella and
                // Valori.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string risultato = null;

                // IsNullOrEmpty treats null and "" as missing, but a string of spaces passes.
                // Example: TipoTabella "X" and Valori null give IsValid false, while asking for
                // TipoTabella returns null.
                if (String.IsNullOrEmpty(TipoTabella))
                {
                    IsValid = false;
                    if (columnName == "TipoTabella") risultato = messaggio;
                }
                if (String.IsNullOrEmpty(Valori))
                {
                    IsValid = false;
                    if (columnName == "Valori") risultato = messaggio;
                }

                // The message is returned only when the asked column is one of the two that
                // failed.
                return risultato;
            }
        }
    }
}
