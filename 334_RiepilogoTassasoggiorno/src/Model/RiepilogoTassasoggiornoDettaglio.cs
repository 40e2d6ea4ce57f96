/*
 * Holds one guest-stay detail row for binding, mixing stay data (arrival, departure, nights,
 * room), guest data (names, sex, birth date, identifiers) and tax figures. Each setter stores its
 * value and then passes the property name as a literal to the inherited OnPropertyChanged, without
 * comparing with the old value. No setter updates another property, so NomeOspite is not rebuilt
 * from Cognome and Nome and the tax amounts are not recalculated from the counts. Value-type
 * fields read as 0 or DateTime.MinValue until set, whereas the nullable ones start as null.
 */
using Libreria;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using RiepilogoTassasoggiorno.VVModel;
using System;

namespace RiepilogoTassasoggiorno.Model
{
    public class RiepilogoTassasoggiornoDettaglio : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// IdPrenotazioniComponenti is a plain int kept apart from Id and IdAnagrafica; each
        /// defaults to 0 and no setter links them.
        /// </summary>
        private int idprenotazionicomponenti;
        /// <summary>
        /// Arrival and departure are non-nullable, so an unset row shows DateTime.MinValue rather
        /// than null; only DataNascita may be absent.
        /// </summary>
        private DateTime dataarrivo;
        private DateTime datapartenza;
        private DateTime? datanascita;
        /// <summary>
        /// Camera holds the room as text and IdCamera as bridator key, and the two are set separately
        /// with no link kept between them.
        /// </summary>
        private string camera;
        private int idcamera;
        /// <summary>
        /// NomeOspite is a separate string: setting Cognome or Nome does not change it, and setting
        /// it does not split into them.
        /// </summary>
        private string nomeospite;
        /// <summary>
        /// Esenzione is free text; nothing in this class ties it to the Codice of
        /// RiepilogoTassasoggiornoEsenzioni.
        /// </summary>
        private string esenzione;
        /// <summary>
        /// Stored as bridator own value, not worked out from DataArrivo and DataPartenza, so it can
        /// disagree with the dates.
        /// </summary>
        private int pernotti;
        /// <summary>
        /// QuotePiene and QuoteEccedenti are nullable, so null stays distinct from 0 and has to be
        /// handled by any code that sums rows.
        /// </summary>
        private int? quotepiene;
        private int? quoteeccedenti;
        /// <summary>
        /// The two amounts are independent nullable decimals; no setter checks one against the
        /// other or against Pernotti, so 6.00 and 4.00 are both stored as given.
        /// </summary>
        private decimal? impostadovuta;
        private decimal? impostaeffettuata;
        private string cognome;
        private string nome;
        /// <summary>
        /// TipoAlloggiato is a plain int and the setter accepts any value without a range check.
        /// </summary>
        private int tipoalloggiato;
        /// <summary>
        /// Sesso is stored as any string, including null or empty.
        /// </summary>
        private string sesso;
        private int idanagrafica;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }

        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }


        /// <summary>
        /// The setter does not check that DataPartenza falls after DataArrivo; a departure earlier
        /// than the arrival is stored unchanged.
        /// </summary>
        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }
  

        public DateTime? DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

    
        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public int IdCamera
        {
            get { return idcamera; }
            set
            {
                idcamera = value;
                OnPropertyChanged("IdCamera");
            }
        }


        public string NomeOspite
        {
            get { return nomeospite; }
            set
            {
                nomeospite = value;
                OnPropertyChanged("NomeOspite");
            }
        }

  
        public string Esenzione
        {
            get { return esenzione; }
            set
            {
                esenzione = value;
                OnPropertyChanged("Esenzione");
            }
        }

        public int Pernotti
        {
            get { return pernotti; }
            set
            {
                pernotti = value;
                OnPropertyChanged("Pernotti");
            }
        }


        public int? QuotePiene
        {
            get { return quotepiene; }
            set
            {
                quotepiene = value;
                OnPropertyChanged("QuotePiene");
            }
        }

        public int? QuoteEccedenti
        {
            get { return quoteeccedenti; }
            set
            {
                quoteeccedenti = value;
                OnPropertyChanged("QuoteEccedenti");
            }
        }


        public decimal? ImpostaDovuta
        {
            get { return impostadovuta; }
            set
            {
                impostadovuta = value;
                OnPropertyChanged("ImpostaDovuta");
            }
        }

        public decimal? ImpostaEffettuata
        {
            get { return impostaeffettuata; }
            set
            {
                impostaeffettuata = value;
                OnPropertyChanged("ImpostaEffettuata");
            }
        }


        public string Cognome
        {
            get { return cognome; }
            set
            {
                cognome = value;
                OnPropertyChanged("Cognome");
            }
        }


        public string Nome
        {
            get { return nome; }
            set
            {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }

        public int TipoAlloggiato
        {
            get { return tipoalloggiato; }
            set
            {
                tipoalloggiato = value;
                OnPropertyChanged("TipoAlloggiato");
            }
        }

        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }

        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
    }
}
