/*
 * A bindable search row for employment relationships. It holds company fields, the relationship
 * id, the employee's id, name and tax code, hire, seniority and termination dates, and a status
 * string. Each setter stores the value and then calls the inherited OnPropertyChanged with the
 * property's own name, so listeners see every assignment, even one that repeats the current value.
 */
using Libreria;
using System;

namespace RapportiLavoro.Model
{
    public class RicercaRapporti : ZENRELORModel
    {
        private short idazienda;
        /// <summary>
        /// A short, so company ids above 32,767 can't be held here, unlike CodiceAzienda, which is
        /// an int.
        /// </summary>
        public short IdAzienda
        {
            get { return this.idazienda; }
            set {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        private int codiceazienda;
        public int CodiceAzienda
        {
            get { return this.codiceazienda; }
            set {
                this.codiceazienda = value;
                this.OnPropertyChanged("CodiceAzienda");
            }
        }

        private string ragionprinevaneazienda;
        public string RagionprineVaneAzienda
        {
            get { return this.ragionprinevaneazienda; }
            set {
                this.ragionprinevaneazienda = value;
                this.OnPropertyChanged("RagionprineVaneAzienda");
            }
        }

        private int idrapportolavoro;
        public int IdRapportoLavoro
        {
            get { return this.idrapportolavoro; }
            set {
                this.idrapportolavoro = value;
                this.OnPropertyChanged("IdRapportoLavoro");
            }
        }

        private int idanagraficadipendente;
        public int IdAnagraficaDipendente
        {
            get { return this.idanagraficadipendente; }
            set {
                this.idanagraficadipendente = value;
                this.OnPropertyChanged("IdAnagraficaDipendente");
            }
        }

        private string ragionprinevanedipendente;
        public string RagionprineVaneDipendente
        {
            get { return this.ragionprinevanedipendente; }
            set {
                this.ragionprinevanedipendente = value;
                this.OnPropertyChanged("RagionprineVaneDipendente");
            }
        }

        private string codicefiscaledipendente;
        public string CodiceFiscaleDipendente
        {
            get { return this.codicefiscaledipendente; }
            set {
                this.codicefiscaledipendente = value;
                this.OnPropertyChanged("CodiceFiscaleDipendente");
            }
        }

        private DateTime dataassunzione;
        /// <summary>
        /// Non-nullable, so an unset hire date reads as DateTime.MinValue. The seniority and
        /// termination dates below are nullable and stay null when absent.
        /// </summary>
        public DateTime DataAssunzione
        {
            get { return this.dataassunzione; }
            set {
                this.dataassunzione = value;
                this.OnPropertyChanged("DataAssunzione");
            }
        }

        private DateTime? dataanzianita;
        public DateTime? DataAnzianita
        {
            get { return this.dataanzianita; }
            set
            {
                this.dataanzianita = value;
                this.OnPropertyChanged("DataAnzianita");
            }
        }

        private DateTime? datalicenziamento;
        /// <summary>
        /// Null means no termination date is set. Nothing in this class derives Stato from this
        /// date, so the two are always set separately.
        /// </summary>
        public DateTime? DataLicenziamento
        {
            get { return this.datalicenziamento; }
            set { this.datalicenziamento = value;
                this.OnPropertyChanged("DataLicenziamento");
            }
        }

        private string stato;
        /// <summary>
        /// Free text, with no length tag or check in this class.
        /// </summary>
        public string Stato
        {
            get { return this.stato; }
            set { this.stato = value;
                this.OnPropertyChanged("Stato");
            }
        }
    }
}
