/*
 * Gives the cespiti view model four actions, all driven by AnnoRegistro and the optional
 * IdVoceRegistro filter over ListaCespiti: clearing swRegistro on movements of that year, printing
 * a super/iper report, flagging qualifying cespiti with swCalcoloSuperIper, and opening the
 * accounting page. The print and the flagging use largely the same selection rules. The print only
 * lists cespiti whose swCalcoloSuperIper is already true, so ClcSuperIperAmmortamenti has to run
 * before SuperIperAmmortamenti for newly qualifying cespiti to appear. Each change is written back
 * through provider as soon as it is made, not in one batch at the end.
 */
using LibreriaContabilita;
using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using Main;
using System.Windows;
using AnagraficaCespiti.DataAccess;
using System.Collections.ObjectModel;
using System.Data;
using Microsoft.EntityFrameworkCore;
using Controlli;
using System.Windows.Controls;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// For AnnoRegistro, clears swRegistro on the matching movements of each selected cespite
        /// and saves each one through provider.AggiornaCespiteMovimento, then leaves the print
        /// page.
        /// </summary>
        internal void SbloccoRegistro()
        {
          
            bool swelabora = true;

            foreach (var cespite in ListaCespiti)
            {
                // Reset on every cespite so that an exclusion decided for the previous one does
                // not carry over.
                swelabora = true;

                // First throws if no voce has this IdVoce, so every cespite in ListaCespiti needs
                // a matching entry in ListaCespitiVoci.
                var voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);

                // When IdVoceRegistro is null or zero, every cespite is processed; otherwise only
                // those of that voce are.
                if(!FunzioniNumeriche.IsNullOrZero(IdVoceRegistro) && cespite.IdVoce!=IdVoceRegistro)
                    swelabora = false;

                if (swelabora)
                {
                    // elimino sblocco registro
                    var movimento = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "FO" ||
                                                                                x.TipoMovimento == "FA") && x.DataMovimento.Year == AnnoRegistro);
                    // FirstOrDefault takes only the first match per group. If a cespite has two
                    // VE/PE movements in the same year, the second keeps its flag.
                    var movimentoVendite = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "VE" ||
                                                                                x.TipoMovimento == "PE") && x.DataMovimento.Year == AnnoRegistro);

                    var movimentoMinore516 = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "MV" ||
                                                                                x.TipoMovimento == "PV") && x.DataMovimento.Year == AnnoRegistro);

                    // An ND movement is only unflagged when bridator value is non-zero; a zero ND
                    // movement keeps bridator register flag.
                    var movimentoND = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "ND") && x.DataMovimento.Year == AnnoRegistro);

                    if (movimentoND != null)
                        if (movimentoND.ValoreMovimento != 0)
                        {
                            movimentoND.swRegistro = false;
                            provider.AggiornaCespiteMovimento(movimentoND);
                        }

                    if (movimento != null)
                    {
                        movimento.swRegistro = false; 
                        provider.AggiornaCespiteMovimento(movimento);
                    }
                    if (movimentoVendite != null)
                    {
                        movimentoVendite.swRegistro = false;
                        provider.AggiornaCespiteMovimento(movimentoVendite);
                    }
                    
                    if (movimentoMinore516 != null)
                    {
                        movimentoMinore516.swRegistro = false;
                        provider.AggiornaCespiteMovimento(movimentoMinore516);
                    }

                }

            }

            

            // Called once, after all cespiti have been handled.
            EsciPageGestioneStampa();



        }

        /// <summary>
        /// Selects the cespiti that pass the filters, builds one report row per cespite from its
        /// FO/FA movement of AnnoRegistro, sorts the rows and shows them with company data as
        /// report parameters.
        /// </summary>
        internal void SuperIperAmmortamenti()
        {
            var lista = new ObservableCollection<SuperIperAmmortamento>();

            var stampa = new SuperIperAmmortamento();

            DateTime inizioanno = DateTime.MinValue;
            DateTime FineAnno = DateTime.MinValue;

            // Fills inizioanno and FineAnno through ref for AnnoRegistro. They bound the sale and
            // purchase checks below.
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(AnnoRegistro, ref inizioanno, ref FineAnno, true);


            bool swStampa = true;

            foreach (var cespite in ListaCespiti)
            {
                swStampa = true;

                var voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);

                if (!FunzioniNumeriche.IsNullOrZero(IdVoceRegistro) && cespite.IdVoce != IdVoceRegistro)
                    swStampa = false;

                if (cespite.swBeneNonUtilizzato.GetValueOrDefault()) swStampa = false;

                if (cespite.BeneMinore516 == "S") swStampa = false;


                // The sale lookup is not limited to AnnoRegistro. A sale dated before inizioanno
                // excludes the cespite, while a sale within the year or later keeps it.
                var movimentoVendite = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "PE" ||
                                                                                x.TipoMovimento == "VE"));

                if(movimentoVendite!=null)
                {
                    if (movimentoVendite.DataMovimento< inizioanno)
                        swStampa=false;
                }


                // calcolo i totali del cespite
                CalcoloTotali(new DateTime(AnnoRegistro, 12, 31), new DateTime(AnnoRegistro, 12, 31), cespite);

                // TotaliCespiti is read right after CalcoloTotali for this cespite, so these two
                // steps must stay together and in this order.
                cespite.TotaliCespite = TotaliCespiti;

                // With "V" only cespiti with non-zero Vendite stay, and with "E" only those with
                // zero Vendite stay. Any other value applies no sales filter.
                if (BeniVendutiStampa == "V" && TotaliCespiti.Vendite == 0) swStampa = false;
                if (BeniVendutiStampa == "E" && TotaliCespiti.Vendite != 0) swStampa = false;

                if (cespite.TotaliCespite.DataAcquisto == DateTime.MinValue) swStampa = false;
                else
                {
                    if (cespite.TotaliCespite.DataAcquisto < new DateTime(2015, 10, 15))
                        swStampa = false;
                }

                var movimentoammortamento = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "FO" ||
                                                                                x.TipoMovimento == "FA") && x.DataMovimento.Year == AnnoRegistro);

                // A purchase date after FineAnno excludes cespiti bought after the year being
                // printed.
                if (cespite.TotaliCespite.DataAcquisto > FineAnno || cespite.TotaliCespite.DataAcquisto == DateTime.MinValue)
                    swStampa = false;


                // Only cespiti already flagged by ClcSuperIperAmmortamenti can be printed.
                if (cespite.swCalcoloSuperIper != true)
                    swStampa = false;


                // A flagged cespite without an FO/FA movement in AnnoRegistro produces no row.
                if(swStampa && movimentoammortamento!=null)
                {
                    stampa = new SuperIperAmmortamento();

                    stampa.Codice = cespite.CodiceCespite;
                    stampa.Descrizione = cespite.Descrizione;
                    stampa.Voce = voce.Codice;
                    stampa.AnnoAcquisto = cespite.TotaliCespite.DataAcquisto.Year;
                    stampa.AliquotaOrdinaria = movimentoammortamento.Aliquota;
                    stampa.FondoOrdinario = movimentoammortamento.ValoreMovimento;
                    // Both values come from the same ordinary amount. For example, a
                    // ValoreMovimento of 1000 gives FondoSuper 400 and FondoIper 1500.
                    stampa.FondoSuper = FunzioniNumeriche.Arrotonda(movimentoammortamento.ValoreMovimento * 40 / 100, 2);
                    stampa.FondoIper= FunzioniNumeriche.Arrotonda(movimentoammortamento.ValoreMovimento * 150 / 100, 2);


                    lista.Add(stampa);
                }

            }


           // Rows are ordered by purchase year, then voce code, then cespite code.
           lista= new ObservableCollection < SuperIperAmmortamento >(lista.OrderBy(a=>a.AnnoAcquisto)
                                                                           .ThenBy(v=>v.Voce)
                                                                           .ThenBy(c=>c.Codice));


            // Company record that supplies the address, locality and VAT parameters below.
            var anagr = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            var parametri = new List<ParametriReport>();

            var par1 = new ParametriReport();
            par1.Nome = "RagionprineVaneAzienda";
            par1.Valore = AziendaCorrente.RagionprineVane;
            parametri.Add(par1);

            var par2 = new ParametriReport();
            par2.Nome = "IndirizzoAzienda";
            par2.Valore = anagr.Indirizzo;
            parametri.Add(par2);

            var par3 = new ParametriReport();
            par3.Nome = "LocalitaAzienda";
            par3.Valore = anagr.Localita;
            parametri.Add(par3);

            var par4 = new ParametriReport();
            par4.Nome = "PartitaIvaAzienda";
            par4.Valore = "Partita IVA " + anagr.PartitaIva;
            parametri.Add(par4);

            var par5 = new ParametriReport();
            par5.Nome = "AnnoRegistro";
            // Pads the year to four digits, so 987 becomes "0987".
            par5.Valore = AnnoRegistro.ToString("0000");
            parametri.Add(par5);


            
            // The report receives the sorted list, the rdlc file name and the parameter list built
            // above.
            var elsatix = new ElsatixRepo("AnagraficaCespiti", lista, "AnagraficaCespitiSuperIper.rdlc", parametri);
            elsatix.Show();


        }


        /// <summary>
        /// After confirmation, sets swCalcoloSuperIper on each cespite that passes the same filters
        /// as the print plus a minimum Aliquota check, saving each one right away.
        /// </summary>
        internal void ClcSuperIperAmmortamenti()
        {
            int maxaliquota = 7;

            // No is the default button, so the calculation only starts on an explicit Yes.
            if (MessageBox.Show("Confermi il calcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            DateTime inizioanno = DateTime.MinValue;
            DateTime FineAnno = DateTime.MinValue;

            LibreriaContabilita.Varie.CalcoloPeriodoSolare(AnnoRegistro, ref inizioanno, ref FineAnno, true);


            bool swStampa = true;

            foreach (var cespite in ListaCespiti)
            {
                swStampa = true;

                var voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);

                if (!FunzioniNumeriche.IsNullOrZero(IdVoceRegistro) && cespite.IdVoce != IdVoceRegistro)
                    swStampa = false;

                if (cespite.swBeneNonUtilizzato.GetValueOrDefault()) swStampa = false;

                if (cespite.BeneMinore516 == "S") swStampa = false;

                var movimentoVendite = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "PE" ||
                                                                                x.TipoMovimento == "VE"));

                if (movimentoVendite != null)
                {
                    if (movimentoVendite.DataMovimento < inizioanno)
                        swStampa = false;
                }


                // calcolo i totali del cespite
                CalcoloTotali(new DateTime(AnnoRegistro, 12, 31), new DateTime(AnnoRegistro, 12, 31), cespite);

                cespite.TotaliCespite = TotaliCespiti;

                if (BeniVendutiStampa == "V" && TotaliCespiti.Vendite == 0) swStampa = false;
                if (BeniVendutiStampa == "E" && TotaliCespiti.Vendite != 0) swStampa = false;

                if (cespite.TotaliCespite.DataAcquisto == DateTime.MinValue) swStampa = false;
                else
                {
                    if (cespite.TotaliCespite.DataAcquisto < new DateTime(2015, 10, 15))
                        swStampa = false;
                }

                var movimentoammortamento = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "FO" ||
                                                                                x.TipoMovimento == "FA") && x.DataMovimento.Year == AnnoRegistro);

                if (cespite.TotaliCespite.DataAcquisto > FineAnno || cespite.TotaliCespite.DataAcquisto == DateTime.MinValue)
                    swStampa = false;

                // With maxaliquota 7, an Aliquota of 6.5 excludes the cespite and an Aliquota of 7
                // keeps it. A missing FO/FA movement for the year also excludes it.
                if (movimentoammortamento == null || movimentoammortamento.Aliquota < maxaliquota)
                    swStampa = false;


                // The flag is only ever set to true here. A cespite that no longer qualifies keeps
                // any true value it already had.
                if (swStampa)
                {
                    // Each qualifying asset is saved on bridator own as soon as it is marked.
                    cespite.swCalcoloSuperIper = true;
                    provider.AggiornaCespite(cespite);
                }

            }

            // Shown once, after the whole list has been processed.
            MessageBox.Show("Fine calcolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);


        }

        /// <summary>
        /// Prepares the accounting defaults for the year before the current exercise and opens the
        /// UCAnagraficaCespitiContab page.
        /// </summary>
        internal void Contabilizzazione()
        {
            // If EsercizioCorrente is N, EsercizioContab becomes N-1 and DataRegistrazione becomes
            // 31 December of N-1. The cast to int throws if EsercizioCorrente has no value.
            EsercizioContab = (int)(AziendaCorrente.EsercizioCorrente-1);

            DataRegistrazione = new DateTime(EsercizioContab,12,31);

            // The losses-on-sales option starts switched off each time the page is opened.
            swContabPerditeVendite=false;

            // Pannello is disabled before the page is shown.
            Pannello.IsEnabled = false;
            Libreria.InfoPage.VediPage<UCAnagraficaCespitiContab>(ListaUC, this);

        }
    }
}
