/*
 * Holds a contract's leave settings: a description, a one-character Tipo, an optional
 * DataAnzianita and four numbered groups of seniority years, days and hours. The groups are plain
 * nullable ints with no ordering or consistency check, so any of them can be empty or out of
 * sequence, and whatever reads them decides how a seniority value is matched to a group. Every
 * setter stores the value and calls OnPropertyChanged with its own property name.
 */
using System;
using Libreria;
using GestioneAnagrafica.Model;

namespace CalcoloCedolini.Model
{
    public class Contrattiferie : ZENRELORModel
    {
        #region Dichiarazioni

        /// <summary>
        /// Id and IdContratto are plain ints that read 0 until set; every other value here is
        /// nullable or a string.
        /// </summary>
        private int id;
        private int idcontratto;
        private string descrizione;
        /// <summary>
        /// Group 1 of four: annianzianita1 with giorni1 and ore1. Each group is three independent
        /// nullable fields, so a group may carry days without hours, or years without either.
        /// </summary>
        private int? annianzianita1;
        private int? giorni1;
        private int? ore1;
        private int? annianzianita2;
        private int? giorni2;
        private int? ore2;
        private int? annianzianita3;
        private int? giorni3;
        private int? ore3;
        /// <summary>
        /// Group 4 is the last; nothing here loops over the groups, so a fifth group would need its
        /// own fields and properties.
        /// </summary>
        private int? annianzianita4;
        private int? giorni4;
        private int? ore4;
        private DateTime? dataanzianita;

        /// <summary>
        /// A one-character code, limited by LunghezzaMax(1). Bridator values are not set in this class.
        /// </summary>
        private string tipo;

        #endregion

        #region Proprieta

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdContratto
        {
            get { return idcontratto; }

            set
            {
                idcontratto = value;
                OnPropertyChanged("IdContratto");
            }
        }

        /// <summary>
        /// LunghezzaMax(30) is the only limit declared on Descrizione; the setter stores any
        /// string, including null.
        /// </summary>
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Setting AnniAnzianita1 does not touch Giorni1 or Ore1; each property raises only its own
        /// name.
        /// </summary>
        public int? AnniAnzianita1
        {
            get { return annianzianita1; }

            set
            {
                annianzianita1 = value;
                OnPropertyChanged("AnniAnzianita1");
            }
        }

        public int? Giorni1
        {
            get { return giorni1; }

            set
            {
                giorni1 = value;
                OnPropertyChanged("Giorni1");
            }
        }

        public int? Ore1
        {
            get { return ore1; }

            set
            {
                ore1 = value;
                OnPropertyChanged("Ore1");
            }
        }

        public int? AnniAnzianita2
        {
            get { return annianzianita2; }

            set
            {
                annianzianita2 = value;
                OnPropertyChanged("AnniAnzianita2");
            }
        }

        public int? Giorni2
        {
            get { return giorni2; }

            set
            {
                giorni2 = value;
                OnPropertyChanged("Giorni2");
            }
        }

        public int? Ore2
        {
            get { return ore2; }

            set
            {
                ore2 = value;
                OnPropertyChanged("Ore2");
            }
        }

        public int? AnniAnzianita3
        {
            get { return annianzianita3; }

            set
            {
                annianzianita3 = value;
                OnPropertyChanged("AnniAnzianita3");
            }
        }

        public int? Giorni3
        {
            get { return giorni3; }

            set
            {
                giorni3 = value;
                OnPropertyChanged("Giorni3");
            }
        }

        public int? Ore3
        {
            get { return ore3; }

            set
            {
                ore3 = value;
                OnPropertyChanged("Ore3");
            }
        }

        public int? AnniAnzianita4
        {
            get { return annianzianita4; }

            set
            {
                annianzianita4 = value;
                OnPropertyChanged("AnniAnzianita4");
            }
        }

        public int? Giorni4
        {
            get { return giorni4; }

            set
            {
                giorni4 = value;
                OnPropertyChanged("Giorni4");
            }
        }

        public int? Ore4
        {
            get { return ore4; }

            set
            {
                ore4 = value;
                OnPropertyChanged("Ore4");
            }
        }

        /// <summary>
        /// DataAnzianita is nullable, so a missing date stays null instead of DateTime.MinValue.
        /// </summary>
        public DateTime? DataAnzianita
        {
            get { return dataanzianita; }

            set
            {
                dataanzianita = value;
                OnPropertyChanged("DataAnzianita");
            }
        }

        /// <summary>
        /// The setter stores the value as given, with no check of allowed codes beyond the declared
        /// attribute.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        #endregion
    }
}
