#region GENERATED CODE
// ReSharper disable All
using System;
using System.ComponentModel;
using System.Xml.Serialization;
using System.Windows;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using Libreria;

#pragma warning restore 1591

namespace TaglieColoriTb.Model
{
    /// <summary>
    /// Defines the Tipitagliecoloritb entity class.
    /// </summary>
    public class Tipitagliecoloritb: Libreria.ZENRELORModel, IDataErrorInfo
    {
        #region Properties

        string codice;

        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                
                codice = value;                
                OnPropertyChanged("Codice");
            }
        }
        string descrizione;

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                
                descrizione = value;                
                OnPropertyChanged("Descrizione");
            }
        }
        #endregion

        #region Validazione
        /// <summary>
        /// No object-level error is reported, only per-column messages from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        #endregion

        #region Indexer
        /// <summary>
        /// Indexer della validazione.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                String obb = "Campo obbligatorio";
                String Message = null;


                // IsValid reflects only the column checked in this call. It is reset to true here
                // and cleared if this column fails.
                IsValid = true;

                switch (columnName)
                {
                    case "Codice":
                        // A null and an empty string both count as missing. A value made only of
                        // blanks passes.
                        if (string.IsNullOrEmpty(Codice)) Message = obb;
                        break;
                    case "Descrizione":
                        if (string.IsNullOrEmpty(Descrizione)) Message = obb;
                        break;
                }

                // Returning null tells WPF binding that the column has no error.
                if (Message != null) IsValid = false;

                return Message;
            }
        }
        #endregion


    }
}
#endregion
