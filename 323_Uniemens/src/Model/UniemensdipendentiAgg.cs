/*
 * Provides the employee data that Uniemenscollaboratori and UniemensINPDAP share. This covers
 * names, tax code, municipality, part-time and weekly hours, contract, hiring and termination
 * dates, apprenticeship and seasonal types, contacts and a collection of variations. Most setters
 * store the value and then call the inherited OnPropertyChanged with the property's name. The five
 * from OreSettimanaliRLV to TipoLavoratore only store it. No method here checks values; only the
 * attributes on PercPartTime, CodiceContratto and TipoApprendistato declare limits.
 */
using Controlli;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Data.SqlTypes;
using System.Reflection.Metadata;

namespace Uniemens.Model
{
    public class UniemensdipendentiAgg : ZENRELORModel
    {
        string nomedipendente;
        string cognome;
        string nome;
        string codicecomune;
        string codicefiscale;
        decimal? oreparttime;
        string tipoparttime;
        Int16? percparttime;
        decimal? oresettimanalirlv;
        decimal? oresettimanalicontratto;
        bool contrattoedilizia;
        string indicemalattia;
        string tipolavoratore;
        int idrapportilavorovarianti;
        string numerotelefono1;
        string numerocellulare;
        DateTime? dataassunzione;
        DateTime? datacessazione;
        string codicecontratto;
        Int16? numeromensilita;
        string tipoapprendistato;
        string tipologiaunilav;
        bool? swfondominatori;
        string tipostagionali;
        string tipoalqapprendista;
        ObservableCollection<Uniemensvariazioni> variazioni;

        /// <summary>
        /// NomeDipendente sits beside separate Cognome and Nome. No code here builds one from the
        /// others, so each must be set on its own.
        /// </summary>
        public string NomeDipendente
        {
            get
            {
                return nomedipendente;
            }
            set
            {
                nomedipendente = value;
                base.OnPropertyChanged("NomeDipendente");
            }
        }
        public string Cognome
        {
            get
            {
                return cognome;
            }
            set
            {
                cognome = value;
                base.OnPropertyChanged("Cognome");
            }
        }
        public string Nome
        {
            get
            {
                return nome;
            }
            set
            {
                nome = value;
                base.OnPropertyChanged("Nome");
            }
        }
        public string CodiceComune
        {
            get
            {
                return codicecomune;
            }
            set
            {
                codicecomune = value;
                base.OnPropertyChanged("CodiceComune");
            }
        }
        public string CodiceFiscale
        {
            get
            {
                return codicefiscale;
            }
            set
            {
                codicefiscale = value;
                base.OnPropertyChanged("CodiceFiscale");
            }
        }
        /// <summary>
        /// OrePartTime is a nullable decimal, while PercPartTime below is a short declared for four
        /// whole digits, so the percentage holds whole numbers only.
        /// </summary>
        public decimal? OrePartTime
        {
            get
            {
                return oreparttime;
            }
            set
            {
                oreparttime = value;
                base.OnPropertyChanged("OrePartTime");
            }
        }
        public string TipoPartTime
        {
            get
            {
                return tipoparttime;
            }
            set
            {
                tipoparttime = value;
                base.OnPropertyChanged("TipoPartTime");
            }
        }
        [CifreIntere(4)]
        public Int16? PercPartTime
        {
            get
            {
                return percparttime;
            }
            set
            {
                percparttime = value;
                base.OnPropertyChanged("PercPartTime");
            }
        }
        /// <summary>
        /// This setter and the next four skip OnPropertyChanged. A listener relying on that
        /// notification sees no update when OreSettimanaliRLV, OreSettimanaliContratto,
        /// ContrattoEdilizia, IndiceMalattia or TipoLavoratore change.
        /// </summary>
        public decimal? OreSettimanaliRLV
        {
            get
            {
                return oresettimanalirlv;
            }
            set
            {
                oresettimanalirlv = value;
            }
        }
        public decimal? OreSettimanaliContratto
        {
            get
            {
                return oresettimanalicontratto;
            }
            set
            {
                oresettimanalicontratto = value;
            }
        }
        /// <summary>
        /// A plain bool, so a value never set reads as false. swFondoMinatori, by contrast, is
        /// nullable and can stay null.
        /// </summary>
        public bool ContrattoEdilizia
        {
            get
            {
                return contrattoedilizia;
            }
            set
            {
                contrattoedilizia = value;
            }
        }
        public string IndiceMalattia
        {
            get
            {
                return indicemalattia;
            }
            set
            {
                indicemalattia = value;
            }
        }
        public string TipoLavoratore
        {
            get
            {
                return tipolavoratore;
            }
            set
            {
                tipolavoratore = value;
            }
        }
        /// <summary>
        /// A non-nullable int, so it reads 0 until set.
        /// </summary>
        public int IdRapportiLavoroVarianti
        {
            get
            {
                return idrapportilavorovarianti;
            }
            set
            {
                idrapportilavorovarianti = value;
                base.OnPropertyChanged("IdRapportiLavoroVarianti");
            }
        }
        public string NumeroTelefono1
        {
            get
            {
                return numerotelefono1;
            }
            set
            {
                numerotelefono1 = value;
                base.OnPropertyChanged("NumeroTelefono1");
            }
        }
        public string NumeroCellulare
        {
            get
            {
                return numerocellulare;
            }
            set
            {
                numerocellulare = value;
                base.OnPropertyChanged("NumeroCellulare");
            }
        }
        /// <summary>
        /// Both dates are nullable, and nothing here requires DataCessazione to follow
        /// DataAssunzione.
        /// </summary>
        public DateTime? DataAssunzione
        {
            get
            {
                return dataassunzione;
            }
            set
            {
                dataassunzione = value;
                base.OnPropertyChanged("DataAssunzione");
            }
        }
        public DateTime? DataCessazione
        {
            get
            {
                return datacessazione;
            }
            set
            {
                datacessazione = value;
                base.OnPropertyChanged("DataCessazione");
            }
        }
        /// <summary>
        /// Marked for at most four characters in upper case, the same as TipoApprendistato below.
        /// </summary>
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string CodiceContratto
        {
            get
            {
                return codicecontratto;
            }
            set
            {
                codicecontratto = value;
                base.OnPropertyChanged("CodiceContratto");
            }
        }
        public Int16? NumeroMensilita
        {
            get
            {
                return numeromensilita;
            }
            set
            {
                numeromensilita = value;
                base.OnPropertyChanged("NumeroMensilita");
            }
        }
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string TipoApprendistato
        {
            get
            {
                return tipoapprendistato;
            }
            set
            {
                tipoapprendistato = value;
                base.OnPropertyChanged("TipoApprendistato");
            }
        }
        public string TipologiaUnilav
        {
            get
            {
                return tipologiaunilav;
            }
            set
            {
                tipologiaunilav = value;
                base.OnPropertyChanged("TipologiaUnilav");
            }
        }
        public bool? swFondoMinatori
        {
            get
            {
                return swfondominatori;
            }
            set
            {
                swfondominatori = value;
                base.OnPropertyChanged("swFondoMinatori");
            }
        }
        public string TipoStagionali
        {
            get
            {
                return tipostagionali;
            }
            set
            {
                tipostagionali = value;
                base.OnPropertyChanged("TipoStagionali");
            }
        }
        public string TipoAlqApprendista
        {
            get
            {
                return tipoalqapprendista;
            }
            set
            {
                tipoalqapprendista = value;
                base.OnPropertyChanged("TipoAlqApprendista");
            }
        }
        /// <summary>
        /// Null until assigned. Uniemens also exposes a Tvariazioni field with the same item type
        /// as a distinct member, so setting one does not set the other.
        /// </summary>
        public ObservableCollection<Uniemensvariazioni> Variazioni
        {
            get
            {
                return variazioni;
            }
            set
            {
                variazioni = value;
                base.OnPropertyChanged("Variazioni");
            }
        }
    }
}
