/*
 * Represents one row bound to a parent record through IdSpesometro and to a counterpart through
 * IdClifor, carrying dates, invoice number, amounts and a module number; each setter notifies
 * listeners of the change. Validation goes through the IDataErrorInfo indexer, which answers for a
 * single column but also rewrites the inherited IsValid flag for the entire row.
 */
using System.Windows;
using System;
using System.ComponentModel;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Libreria;
using ControlliTelematici;
using System.ComponentModel.DataAnnotations;

namespace ComunicazionePolivalente.Model
{
    public class Spesometrotu : Libreria.ZENRELORModel, IDataErrorInfo
    {
        int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        int idspesometro;

        public int IdSpesometro
        {
            get { return idspesometro; }
            set { idspesometro = value; OnPropertyChanged("IdSpesometro"); }
        }

        int idclifor;

        public int IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged("IdClifor"); }
        }

        /// <summary>
        /// Dates stay nullable and the indexer never checks them, so a row with no dates still
        /// counts as valid.
        /// </summary>
        DateTime? datadocumento;

        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        DateTime? dataregistrazione;

        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); }
        }

        string numerofattura;

        /// <summary>
        /// No length check happens in the setter; the 15 is only declared through the attribute.
        /// </summary>
        [LunghezzaMax(15)]
        public string NumeroFattura
        {
            get { return numerofattura; }
            set { numerofattura = value; OnPropertyChanged("NumeroFattura"); }
        }

        decimal? importo;

        /// <summary>
        /// Values with decimals are stored as given; the 11 and 0 live only in the attributes.
        /// </summary>
        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        decimal? imposta;

        [CifreIntere(11)]
        [CifreDecimali(0)]
        public decimal? Imposta
        {
            get { return imposta; }
            set { imposta = value; OnPropertyChanged("Imposta"); }
        }

        string provenienza;

        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }

        int? numeromodulo;

        [CifreIntere(8)]
        public int? NumeroModulo
        {
            get { return numeromodulo; }
            set { numeromodulo = value; OnPropertyChanged("NumeroModulo"); }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Because IsValid is recomputed on each call from both keys regardless of
                // columnName, the last call decides it; with IdSpesometro 0 and IdClifor 3, asking
                // for IdClifor returns null but sets IsValid false, while asking for IdSpesometro
                // returns the required-field message.
                IsValid = true;
                string messaggio_richiesto = @"Campo obbligatorio";
                string errori = null; 
                 
                if (IdSpesometro == 0) { IsValid = false; if (columnName == "IdSpesometro") errori = messaggio_richiesto; }

                if (IdClifor == 0) { IsValid = false; if (columnName == "IdClifor") errori = messaggio_richiesto; }

                return errori;
            }
        }

        string ragionprinevane;

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }
    }
}
