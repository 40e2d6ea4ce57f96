/*
 * Holds one row linked to a parent record by IdSpesometro and to a counterpart by IdClifor, and
 * every setter raises a change notification so bound views refresh. The IDataErrorInfo indexer
 * both reports the message for one column and recomputes the inherited IsValid flag for the whole
 * row.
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
    public class Spesometrose : Libreria.ZENRELORModel, IDataErrorInfo
    {
        int id;

        public int Id
        {
            get { return id; }
            // Each setter passes the property name as a string literal, which the compiler does
            // not check, so renaming a property means updating its string too.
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
        /// The setter stores a string of any length; the 15 is carried only by the attribute.
        /// </summary>
        [LunghezzaMax(15)]
        public string NumeroFattura
        {
            get { return numerofattura; }
            set { numerofattura = value; OnPropertyChanged("NumeroFattura"); }
        }

        decimal? importo;

        /// <summary>
        /// Likewise any decimal is stored here, fractional digits included; the 11 and 0 exist only
        /// as attribute values.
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

        /// <summary>
        /// Always null, so no row-level message is reported.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every call and both keys are checked whatever column is
                // asked, so IsValid describes the whole row while the returned text concerns only
                // columnName; for IdSpesometro 5 and IdClifor 0, asking for NumeroFattura returns
                // null yet leaves IsValid false.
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
