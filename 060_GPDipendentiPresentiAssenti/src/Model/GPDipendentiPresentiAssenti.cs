/*
 * Holds the parameters of one present/absent print, bound to the page. Every setter except
 * AnnoCorrente and MeseCorrente raises OnPropertyChanged with its own property name, so bound
 * controls refresh. The provider reads Azienda, Data, Ora, TipoStampa and both switches. The view
 * model fills AnnoCorrente, MeseCorrente and Azienda just before printing.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Runtime.CompilerServices;

namespace GPDipendentiPresentiAssenti.Model
{
    public class GPDipendentiPresentiAssenti : ZENRELORModel
    {
        /// <summary>
        /// Defaults to true, so clock-ins are limited to Ora unless the switch is turned off.
        /// </summary>
        bool swordinedipendenti = true;
        public bool swOrdineDipendenti
        {
            set
            {
                swordinedipendenti = value;
                OnPropertyChanged("swOrdineDipendenti");
            }
            get
            {
                return swordinedipendenti;
            }
        }

        Aziende azienda;
        public Aziende Azienda
        {
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
            get
            {
                return azienda;
            }
        }

        /// <summary>
        /// These are plain auto-properties, so changes to them raise no notification.
        /// </summary>
        public int  AnnoCorrente { set; get; }
        public int MeseCorrente { set; get; }

        Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
            get
            {
                return tipostampa;
            }
        }

        DateTime data;
        public DateTime Data
        {
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
            get
            {
                return data;
            }
        }

        /// <summary>
        /// Compared with clock-in times only while swOrdineDipendenti is true.
        /// </summary>
        TimeSpan ora;
        public TimeSpan Ora
        {
            set
            {
                ora = value;
                OnPropertyChanged("Ora");
            }
            get
            {
                return ora;
            }
        }

        string rigastato;
        public string RigaStato
        {
            set
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
            get
            {
                return rigastato;
            }
        }

        /// <summary>
        /// Defaults to false, which gives name order and the layout without cost-centre grouping.
        /// </summary>
        bool swpercentrocosto = false;
        public bool swPerCentroCosto
        {
            set
            {
                swpercentrocosto = value;
                OnPropertyChanged("swPerCentroCosto");
            }
            get
            {
                return swpercentrocosto;
            }
        }
    }
}
