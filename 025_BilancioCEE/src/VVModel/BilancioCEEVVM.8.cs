/*
 * Builds the notes-to-accounts tree in UCBLNI.treeNotaIntegrativa from ListaProspettiNI, keeping
 * only schedules that belong to the current profile ProfiloNi. PreparaUCNI stores the profile on
 * the current balance sheet and saves it. It then copies each schedule's parent and order from its
 * entry for the current year and adds the top-level nodes, while treenodoni attaches the children
 * recursively. Each schedule that passes gets a row from CreaUCNI and, when comment or compliance
 * is enabled, a second sibling row from CreaUCNIC. The parent and order copy must run before the
 * tree walk, because both the root query and treenodoni read IdParent and Ordine.
 */
using BilancioCEE.DataAccess;
using BilancioCEE.Model;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : System.ComponentModel.INotifyPropertyChanged
    {
        public void PreparaUCNI()
        {
            // Without a profile the method returns before saving, and the existing tree is left as
            // it is, not cleared.
            if (ProfiloNi == null) return;

            // The calculation is offered only when the balance sheet has no profile yet (null or
            // zero id); answering No still assigns and saves the profile below.
            if (BilancioCorrente.IdProfiloNi.IsNullOrZero())
                if (System.Windows.MessageBox.Show("Effetto il calcolo della nota integrativa ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    CalcoloNi();

            // The profile id is saved before the tree is rebuilt, so it is stored even when no
            // schedule ends up shown.
            BilancioCorrente.IdProfiloNi = ProfiloNi.Id;
            provider.AggiornaCEE(BilancioCorrente, true);

            // Clearing first keeps repeated calls from piling duplicate nodes into the tree.
            UCBLNI.treeNotaIntegrativa.Items.Clear();
            // Only schedules of the profile's balance type get their IdParent and Ordine
            // refreshed; the root query below does not filter by type and relies on the profile
            // lookup to drop foreign schedules.
            foreach (var item in ListaProspettiNI.Where(x => x.TipoBilancio == ProfiloNi.TipoBilancioCEE))
            {
                // This match uses the class's Esercizio, while the lookups further down use
                // ProfiloNi.Esercizio.
                if (item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio) != null)
                {
                    Prospettiniesercizio es = item.ListaProspettiEsercizio.First(x => x.Esercizio == Esercizio);
                    item.IdParent = es.IdParent;
                    item.Ordine = es.Ordine;
                }
            }

            // Roots are the schedules with no parent, taken in ascending Ordine.
            var r = ListaProspettiNI.Where(x => x.IdParent == null).OrderBy(o => o.Ordine);
            foreach (var item in r)
            {
                // A schedule is shown only if the profile lists it and, below, only if it has an
                // entry for the profile's year.
                Profiliniprospetti? prospettoprofilo = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == item.Id);
                if (prospettoprofilo != null)
                {
                    Prospettiniesercizio? prospettoesercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.IdProspetto == item.Id && x.Esercizio == ProfiloNi.Esercizio);
                    if (prospettoesercizio != null)
                    {
                        // Code "1" shows every profile schedule, code "2" only those marked
                        // required, and any other code shows none.
                        if (TipoQuadri.Codice == "1" || (TipoQuadri.Codice == "2" && prospettoprofilo.swRichiesto == true))
                        {
                            TreeViewItem panelpadre = new TreeViewItem();
                            panelpadre.Name = "Tree" + item.Id.ToString();
                            panelpadre.Header = CreaUCNI(prospettoprofilo, prospettoesercizio, item);
                            panelpadre.IsExpanded = true;
                            panelpadre.Tag = item;

                            if (panelpadre.Header != null)
                            {
                                // Children are attached to the node before the node joins the
                                // tree, so the whole subtree appears in a single add.
                                treenodoni(panelpadre, item.Id.Value);
                                UCBLNI.treeNotaIntegrativa.Items.Add(panelpadre);

                                // The comment/compliance row is a sibling placed right after the
                                // main node, with the same Name and Tag, so a handler reading Tag
                                // gets the same schedule from either row.
                                if (prospettoesercizio.swCommento == true || prospettoesercizio.swConformita == true)
                                {
                                    panelpadre = new TreeViewItem();
                                    panelpadre.Name = "Tree" + item.Id.ToString();
                                    panelpadre.Header = CreaUCNIC(prospettoprofilo, prospettoesercizio, item);
                                    panelpadre.IsExpanded = true;
                                    panelpadre.Tag = item;
                                    UCBLNI.treeNotaIntegrativa.Items.Add(panelpadre);
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Each hidden grid row removes 22 from the control's height. Rows 4 and 5 (comment and
        /// compliance) are always hidden here. For example, with neither introduction nor
        /// movements, the height drops by 22 + 22 + 44 = 88. When the balance sheet has no row for
        /// the schedule, the control is returned with all rows and bridator full height.
        /// </summary>
        private object? CreaUCNI(Profiliniprospetti prospettoprofilo, Prospettiniesercizio prospettoesercizio, Prospettini item)
        {
            UCBilancioCEEProfiliRigoNotaIntegrativa newUCNI = new UCBilancioCEEProfiliRigoNotaIntegrativa(this);

            // The balance sheet's own record for the schedule supplies the id stored in the
            // label's Tag and tooltip.
            Ceebilancioni? buni = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == item.Id);
            if (buni != null)
            {
                newUCNI.lblProspetto.Content = item.Descrizione.Trim();
                newUCNI.lblProspetto.Tag = buni.Id.ToString();
                newUCNI.lblProspetto.ToolTip = buni.Id.ToString() + "-" + item.Descrizione.Trim();
                // A short description, when present, replaces the full one as the label text, but
                // the tooltip keeps the full text.
                if (string.IsNullOrEmpty(item.DescrizioneBreve) == false) newUCNI.lblProspetto.Content = item.DescrizioneBreve.Trim();
                // For example, NumeroProspetto 3 turns a label "Crediti" into "Crediti-03".
                if (item.NumeroProspetto != 0) newUCNI.lblProspetto.Content += "-" + item.NumeroProspetto.ToString("00");
                if (prospettoesercizio.swIntroduzione == false)
                {
                    newUCNI.grdRigoProspetto.RowDefinitions[2].Height = new GridLength(0);
                    newUCNI.Height -= 22;
                }
                else
                {
                    // A schedule that is not required keeps its button visible but disabled.
                    if (prospettoprofilo.swRichiesto == false) newUCNI.btnIntroduzione.IsEnabled = false;
                    // The button Tag carries the schedule id, as text, for bridator click handler.
                    newUCNI.btnIntroduzione.Tag = prospettoprofilo.IdProspetto.ToString();
                }
                if (prospettoesercizio.swMovimenti == false)
                {
                    newUCNI.grdRigoProspetto.RowDefinitions[3].Height = new GridLength(0);
                    newUCNI.Height -= 22;
                }
                else
                {
                    if (prospettoprofilo.swRichiesto == false) newUCNI.btnProspetto.IsEnabled = false;
                    newUCNI.btnProspetto.Tag = prospettoprofilo.IdProspetto.ToString();
                }
                // Rows 4 and 5 hold comment and compliance, which CreaUCNIC shows in a separate
                // row instead.
                newUCNI.grdRigoProspetto.RowDefinitions[4].Height = new GridLength(0);
                newUCNI.grdRigoProspetto.RowDefinitions[5].Height = new GridLength(0);
                newUCNI.Height -= 44;
            }
            return newUCNI;
        }

        /// <summary>
        /// Hides rows 1 to 3 (66) and keeps only the comment and compliance rows that are enabled.
        /// For example, with only comment enabled, compliance is also hidden and the height drops
        /// by 66 + 22 = 88. When prospettoesercizio is null, rows 4 and 5 both stay visible.
        /// </summary>
        private object? CreaUCNIC(Profiliniprospetti prospettoprofilo, Prospettiniesercizio prospettoesercizio, Prospettini item)
        {
            UCBilancioCEEProfiliRigoNotaIntegrativa newUCNI = new UCBilancioCEEProfiliRigoNotaIntegrativa(this);
            newUCNI.grdRigoProspetto.RowDefinitions[1].Height = new GridLength(0);
            newUCNI.grdRigoProspetto.RowDefinitions[2].Height = new GridLength(0);
            newUCNI.grdRigoProspetto.RowDefinitions[3].Height = new GridLength(0);
            newUCNI.Height -= 66;
            if (prospettoesercizio != null)
            {
                if (prospettoesercizio.swCommento == false)
                {
                    newUCNI.grdRigoProspetto.RowDefinitions[4].Height = new GridLength(0);
                    newUCNI.Height -= 22;
                }
                else
                {
                    if (prospettoprofilo.swRichiesto == false) newUCNI.btnCommento.IsEnabled = false;
                    newUCNI.btnCommento.Tag = prospettoprofilo.IdProspetto.ToString();
                }
                if (prospettoesercizio.swConformita == false)
                {
                    newUCNI.grdRigoProspetto.RowDefinitions[5].Height = new GridLength(0);
                    newUCNI.Height -= 22;
                }
                else
                {
                    if (prospettoprofilo.swRichiesto == false) newUCNI.btnConformita.IsEnabled = false;
                    newUCNI.btnConformita.Tag = prospettoprofilo.IdProspetto.ToString();
                }
            }
            return newUCNI;
        }

        /// <summary>
        /// Adds the schedules whose IdParent equals idparent under li, in ascending Ordine, and
        /// calls itself for each one so the tree follows the IdParent chain to any depth. It
        /// applies the same profile, year and quadri-type filters as the root loop in PreparaUCNI.
        /// </summary>
        private void treenodoni(TreeViewItem? li, int idparent)
        {
            var g = ListaProspettiNI.Where(x => x.IdParent == idparent).OrderBy(o => o.Ordine);
            foreach (var item in g)
            {
                Profiliniprospetti? prospettoprofilo = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == item.Id);
                if (prospettoprofilo != null)
                {
                    Prospettiniesercizio? prospettoesercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.IdProspetto == item.Id && x.Esercizio == ProfiloNi.Esercizio);
                    if (prospettoesercizio != null)
                    {
                        if (TipoQuadri.Codice == "1" || (TipoQuadri.Codice == "2" && prospettoprofilo.swRichiesto == true))
                        {
                            TreeViewItem? li1 = new TreeViewItem();
                            li1.Name = "Tree" + item.Id.ToString();
                            li1.Header = CreaUCNI(prospettoprofilo, prospettoesercizio, item);
                            li1.IsExpanded = true;
                            li1.Tag = item;

                            if (li1.Header != null)
                            {
                                // Grandchildren are attached before the child joins li, the same
                                // order used at the root level.
                                treenodoni(li1, item.Id.Value);
                                li.Items.Add(li1);
                                // As at the root, the comment/compliance row goes directly after
                                // its schedule's node under the same parent.
                                if (prospettoesercizio.swCommento == true || prospettoesercizio.swConformita == true)
                                {
                                    li1 = new TreeViewItem();
                                    li1.Name = "Tree" + item.Id.ToString();
                                    li1.Header = CreaUCNIC(prospettoprofilo, prospettoesercizio, item);
                                    li1.IsExpanded = true;
                                    li1.Tag = item;
                                    li.Items.Add(li1);
                                }
                            }
                        }
                    }
                }
            }
        }
    }
}
