/*
 * Defines the profile model edited by the profile screens. Profili carries the description, the
 * default module, flags and a list of ModuliProfili, each pairing a module with its flat list of
 * TabMenu entries. TabMenu entries form a tree through IdParent, and each has a three-state
 * Selezionato that raises change notifications so bound checkboxes follow it. Profili validates
 * through IDataErrorInfo and sets the IsValid member that ProfiliVVM reads to enable its commands.
 */
using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace Profili.Model
{
    public class Profili : ZENRELORModel, IDataErrorInfo
    {
        public short Id { get; set; }
        string descrizione;

        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public byte IdModuloPredefinito { get; set; }
        public bool? AbilitazioneUpdate { get; set; }

        public List < ModuliProfili > ListaModuli { get; set; }
        /// <summary>
        /// When true, ProfiliVVM keeps the delete command disabled for this profile.
        /// </summary>
        public bool Utenti { get; set;}

        //Privato per le Politiche Magazzino
        //Se sbloccate possono Modificare Documenti Contabilizzati
        public bool? swMagModificaDocContabilizzato { get; set; }
        //Se sbloccate possono emettere Documenti di Contabilizzati a Prodotti Sottocosto
        public bool? swMagVenditaSottocosto { get; set; }


        public string Error
        {
            // Returning null means no object-level error is reported; only the column indexer
            // validates.
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // Each query resets IsValid first, so the flag reflects the column asked last;
                // only a null or empty Descrizione turns it false and returns the message.
                IsValid = true;
                string ret = "Campo obbligatorio";
                string error = null;
                switch (columnName)
                {
                    case "Descrizione":
                        if (string.IsNullOrEmpty(Descrizione))
                        {
                            error = ret;
                            IsValid = false;
                        }
                        break;

                    default:
                        break;
                }

                return error;
            }
        }

    }

    /// <summary>
    /// UCProfili builds its checkbox tree from ListaTabmenu for the module chosen here.
    /// </summary>
    public class ModuliProfili
    {
        public Moduli Moduli { get; set; }
        public List<TabMenu> ListaTabmenu { get; set; }
    }

    public class TabMenu : ZENRELORModel, ICloneable
    {
        public int Id { get; set; }
        public int IdParent { get; set; }
        public Moduli Modulo { get; set; }
        public int Ordine { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Entries start unchecked; null marks a parent whose children are only partly checked, as
        /// set by UCProfili.CheckPadre.
        /// </summary>
        private bool? selezionato = false;
        public bool? Selezionato {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }
    }
}
