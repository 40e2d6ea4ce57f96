/*
 * Backs the bank screen: it exposes the provider's bank list, the branches of the selected bank
 * and search inputs, raising change notifications for bound views. Selection flows from the view
 * into BancaSelezionata, then GetFiliali filters the branches, while PosizionaBanca finds a bank
 * by code or name. CaricaBanche imports a fixed-width text file line by line, updating the shared
 * in-memory lists and saving each changed bank or branch through the provider, then resets the
 * selection to the first bank.
 */
using Banche.DataAccess;
using Banche.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using LibModel = Libreria.Model;

namespace Banche.VVModel
{
    public class BancheVVM : INotifyPropertyChanged
    {
        private BancheProvider provider;
        /// <summary>
        /// Auto-property with no notification; methods that change it call AggiornaStato so the
        /// view sees the new value.
        /// </summary>
        public Banche.Model.Banche BancaSelezionata { get; set; }
        private int? abiVaiA;
        public event PropertyChangedEventHandler PropertyChanged;
        public int? AbiVaiA
        {
            get { return abiVaiA; }
            set
            {
                abiVaiA = value;
                OnPropertyChanged("AbiVaiA");
            }
        }
        /// <summary>
        /// Name fragment for PosizionaBanca, used only when AbiVaiA is null or zero; it raises no
        /// change notification.
        /// </summary>
        public string BancaVaiA { get; set; }
        private ObservableCollection<Model.Banche> listabanche;
        /// <summary>
        /// Holds the provider's own cached collection, so banks added here during an import also
        /// land in the provider.
        /// </summary>
        public ObservableCollection<Model.Banche> ListaBanche
        {
            get { return listabanche; }
            set
            {
                listabanche = value;
                OnPropertyChanged("ListaBanche");
            }
        }


        private ObservableCollection<Filiali> listafiliali;
        public ObservableCollection<Filiali> ListaFiliali
        {
            get { return listafiliali; }
            set
            {
                listafiliali = value;
                OnPropertyChanged("ListaFiliali");
            }
        }

        public BancheVVM(BancheProvider provider)
        {
            this.provider = provider;
            GetBanche();
        }

        /// <summary>
        /// Assumes at least one bank, since the [0] indexer throws on an empty list. Reassigning
        /// ListaBanche to the same instance still raises its notification.
        /// </summary>
        private void GetBanche()
        {
            ListaBanche = provider.GetBanche();
            BancaSelezionata = ListaBanche[0];
            ListaFiliali = provider.GetFiliali(BancaSelezionata);
        }

        /// <summary>
        /// Raises all three notifications together, which is needed because BancaSelezionata has no
        /// notifying setter.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaBanche");
            OnPropertyChanged("BancaSelezionata");
            OnPropertyChanged("ListaFiliali");
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Each call replaces ListaFiliali with a freshly filtered collection instead of editing
        /// the old one.
        /// </summary>
        public void GetFiliali()
        {
            if (BancaSelezionata == null) return;
            ListaFiliali = provider.GetFiliali(BancaSelezionata);
            AggiornaStato();
        }

        public Model.Banche PosizionaBanca()
        {
            Model.Banche itemsel = null;
            // A non-zero code wins over the name; the name test is a case-insensitive substring
            // match, e.g. "pop" finds a description containing "POP", and the first match in list
            // order is taken.
            if (AbiVaiA != null && AbiVaiA != 0) itemsel = ListaBanche.FirstOrDefault(x => x.Abi == AbiVaiA);
            else
            if (!string.IsNullOrEmpty(BancaVaiA)) itemsel = ListaBanche.FirstOrDefault(x => x.Descrizione.ToUpper().Contains(BancaVaiA.ToUpper()));
            // Also reached when both inputs are empty, which is reported as no results.
            if (itemsel == null)
            {
                MessageBox.Show("La ricerca non ha prodotto risultati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
            BancaSelezionata = itemsel;
            AggiornaStato();
            return BancaSelezionata;
        }

        /// <summary>
        /// Only the first chosen file is read; a null result from the picker ends the import.
        /// </summary>
        internal void CaricaBanche()
        {
            string[] nomefile = Varie.SceltaFile(@"\\fileshare.example\esterno\Archivio\Banche", "TXT");
            if (nomefile == null) return;
            FileInfo file = new FileInfo(nomefile[0]);
            if (file.Name == null) return;
            using (StreamReader reader = new StreamReader(nomefile[0]))
            {
                // The field variables persist across lines, and flagcambio records whether the
                // current line changed anything, so unchanged records never reach the database.
                bool exit = true;
                string prototipo;
                int abi, cab;
                string record01;
                string filiale;
                string indirizzo;
                string localita = string.Empty, localita1 = string.Empty, localita2 = string.Empty;
                int cap = 0;
                string provincia;
                string stato;
                int? abi_sostituta;
                string descrizione_banca;
                string stato_banca;
                bool flagcambio = false;
                int cnt = 0;
                int cntfil = 0;
                Model.Filiali itemfil = new Filiali();
                // The provider's full branch cache, not a filtered copy, so branches added here
                // are found by later lines and stay in the provider.
                var listaFilialiLette = provider.GetFiliali();
                while (exit == true)
                {

                    prototipo = reader.ReadLine();
                    if (prototipo == null)
                    {
                        exit = false;
                        break;
                    }
                    // The first two characters pick the record type; fields are then read at fixed
                    // column offsets, so a line shorter than an offset makes Substring throw.
                    switch (prototipo.Substring(0, 2))
                    {
                        // Testata
                        case "01":
                            record01 = prototipo.Substring(22, 1);
                            break;
                        // Coordinate ABI
                        case "11":
                            flagcambio = false;
                            // Bank line: ABI in zero-based columns 2-6, description 13-72, status
                            // at 93 and optional replacement ABI at 94-98.
                            abi = Convert.ToInt32(prototipo.Substring(2, 5));
                            descrizione_banca = prototipo.Substring(13, 60).Trim();
                            stato_banca = prototipo.Substring(93, 1);
                            // Status codes are remapped one by one: "0" becomes "A", "1" "S", "2"
                            // "C"; any other character is kept as read.
                            if (stato_banca == "0") stato_banca = "A";
                            if (stato_banca == "1") stato_banca = "S";
                            if (stato_banca == "2") stato_banca = "C";
                            abi_sostituta = null;
                            if (!string.IsNullOrEmpty(prototipo.Substring(94, 5).Trim())) abi_sostituta = Convert.ToInt32(prototipo.Substring(94, 5));
                            // A bank missing from the list is created with only its ABI and marked
                            // changed, so the comparisons below fill in the rest.
                            var itemdarecben = ListaBanche.FirstOrDefault(x => x.Abi == abi);
                            if (itemdarecben == null)
                            {
                                itemdarecben = new Model.Banche();
                                itemdarecben.Abi = abi;
                                flagcambio = true;
                                ListaBanche.Add(itemdarecben);
                            }
                            if (itemdarecben.Descrizione != descrizione_banca)
                            {
                                itemdarecben.Descrizione = descrizione_banca;
                                flagcambio = true;
                            }
                            if (itemdarecben.Stato != stato_banca)
                            {
                                itemdarecben.Stato = stato_banca;
                                flagcambio = true;
                            }
                            if (itemdarecben.Sostituto != abi_sostituta)
                            {
                                itemdarecben.Sostituto = abi_sostituta;
                                flagcambio = true;
                            }
                            // Only ABIs above 999 are counted and saved: a bank with ABI 500 is
                            // still updated in the in-memory list but never written.
                            if (abi > 999) cnt = cnt + 1;
                            if (flagcambio == true)
                                if (abi > 999) provider.AggiornaBanche(itemdarecben);
                            break;
                        // Localita
                        case "21":
                            flagcambio = false;
                            // Branch line: the ABI/CAB pair identifies the branch; status "0"
                            // becomes "A" and "1" becomes "N", others stay unchanged.
                            abi = Convert.ToInt32(prototipo.Substring(2, 5));
                            cab = Convert.ToInt32(prototipo.Substring(7, 5));
                            stato = prototipo.Substring(19, 1);
                            if (stato == "0") stato = "A";
                            if (stato == "1") stato = "N";
                            indirizzo = prototipo.Substring(20, 80).Trim();
                            localita1 = prototipo.Substring(100, 40).Trim();
                            localita2 = prototipo.Substring(140, 40).Trim();
                            // Place name from two 40-column fields: "X" and "Y" give "X-Y", equal
                            // values give one copy, and an empty first field gives the second
                            // alone.
                            if (!(string.IsNullOrEmpty(localita1))
                                && localita1 != localita2) localita = localita1 + "-" + localita2;
                            if (!string.IsNullOrEmpty(localita1)
                                && localita1 == localita2) localita = localita2;
                            if (string.IsNullOrEmpty(localita1)) localita = localita2;
                            // A blank CAP leaves cap at bridator value from the previous record, since
                            // the variable lives across the loop.
                            if (!string.IsNullOrEmpty(prototipo.Substring(180, 5)
                                .Trim())) cap = Convert.ToInt32(prototipo.Substring(180, 5));
                            provincia = prototipo.Substring(185, 2).Trim();
                            itemfil = listaFilialiLette
                                .FirstOrDefault(x => x.Abi == abi && x.Cab == cab);
                            if (itemfil == null)
                            {
                                // A new branch gets the highest cached Id plus one, e.g. 120
                                // becomes 121, because AggiornaFiliali upserts by Id; this needs
                                // at least one cached branch.
                                int maxid = listaFilialiLette.OrderByDescending(x => x.Id).First().Id;
                                itemfil = new Filiali();
                                itemfil.Id = maxid + 1;
                                itemfil.Abi = abi;
                                itemfil.Cab = cab;
                                flagcambio = true;
                                listaFilialiLette.Add(itemfil);
                            }
                            if (indirizzo != itemfil.Indirizzo)
                            {
                                itemfil.Indirizzo = indirizzo;
                                flagcambio = true;
                            }
                            if (localita != itemfil.Localita)
                            {
                                // Joined names can exceed 40 characters and are cut to 40 before
                                // storing.
                                if (localita.Length > 40) localita = localita.Substring(0, 40);
                                itemfil.Localita = localita;
                                flagcambio = true;
                            }
                            if (cap != itemfil.Cap)
                            {
                                itemfil.Cap = cap;
                                flagcambio = true;
                            }
                            if (provincia != itemfil.Provincia)
                            {
                                itemfil.Provincia = provincia;
                                flagcambio = true;
                            }
                            if (stato != itemfil.Stato)
                            {
                                itemfil.Stato = stato;
                                flagcambio = true;
                            }
                            if (abi > 999) cntfil = cntfil + 1;
                            if (flagcambio == true)
                                if (abi > 999)
                                {
                                    // A branch with no name yet gets "." before saving; its name
                                    // is filled in by a later "31" line for the same pair.
                                    if (string.IsNullOrEmpty(itemfil.Filiale)) itemfil.Filiale = ".";
                                    provider.AggiornaFiliali(itemfil);
                                }
                            break;
                        // Denominazione estesa
                        case "31":
                            flagcambio = false;
                            abi = Convert.ToInt32(prototipo.Substring(2, 5));
                            cab = Convert.ToInt32(prototipo.Substring(7, 5));
                            // Extended-name line: it only updates branches already in the cache or
                            // added by an earlier "21" line; unknown pairs are skipped.
                            filiale = prototipo.Substring(12, 40).Trim();
                            string datasop = prototipo.Substring(63, 6).Trim();
                            string datacan = prototipo.Substring(66, 6).Trim();
                            itemfil = listaFilialiLette
                                .FirstOrDefault(x => x.Abi == abi && x.Cab == cab);
                            if (itemfil != null)
                            {
                                if (filiale != itemfil.Filiale)
                                {
                                    itemfil.Filiale = filiale;
                                    flagcambio = true;
                                }
                                // A non-empty datacan sets "N" and wins over datasop, which sets
                                // "A"; either one marks the branch changed even when the status
                                // already matched, so it is saved again.
                                if (!string.IsNullOrEmpty(datacan))
                                {
                                    itemfil.Stato = "N";
                                    flagcambio = true;
                                }
                                else
                                    if (!string.IsNullOrEmpty(datasop))
                                {
                                    itemfil.Stato = "A";
                                    flagcambio = true;
                                }
                                if (flagcambio == true)
                                    if (abi > 999) provider.AggiornaFiliali(itemfil);
                            }
                            break;
                        case "39":
                            break;
                        default:
                            // Any other type stops reading after the message, but the import still
                            // ends with the reload and the completion message, and rows saved
                            // before it stay saved.
                            MessageBox.Show("Tipo non gestito " + prototipo.Substring(0, 2)
                                , InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            exit = false;
                            break;
                    }
                }
                reader.Close();
            }
            // Does not reread the database: it rebinds the same shared bank collection, selects
            // its first bank and refilters the branches.
            GetBanche();
            MessageBox.Show("Importazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
