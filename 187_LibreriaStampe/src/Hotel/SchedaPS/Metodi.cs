/*
 * Prints guest arrival cards: a plain card and a public-security card through XPS layout controls,
 * and a privacy card through an RDLC report. The two XPS methods resolve the printer configured
 * under "SCHEDAPS" for the current terminal. They then show a dialog or print directly, depending
 * on the first card's swFinestra flag. The privacy card is handed to ElsatixRepo with the current
 * user code as its only report parameter and is always shown in a dialog.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Libreria;
using LibreriaModelStampe.Model;
using Main;
using System;

namespace LibreriaStampe.Hotel.SchedaPS
{
    public static class Metodi
    {

        /// <summary>
        /// Stampa la scheda cliente
        /// </summary>
        /// <param name="listaschede"></param>
        public static void StampaScheda(ObservableCollection<Schedearrivo> listaschede)
        {
            var NomeStampante = Stampante.ImpostaStampante("SCHEDAPS", null, null, null, InfoGlobali.NomeTerminale, null);
            // The user-name test ignores case because the name is upper-cased first; only this
            // licence and user combination passes an empty printer name to StampaDiretta.
            if (InfoGlobali.LicenzaUso == "616" && Environment.UserName.ToUpper() == "CHECK-OUT")
                NomeStampante = string.Empty;
            var st = new ElsatixXPS(listaschede, new UCArriviScheda());
            // The first card's flag decides for the whole batch; an empty collection throws
            // ArgumentOutOfRangeException here.
            if (listaschede[0].swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(NomeStampante, false);
        }

        /// <summary>
        /// Stampa la scheda cliente pubblica sicurezza
        /// </summary>
        /// <param name="listaschede"></param>
        public static void StampaSchedaPS(ObservableCollection<Schedearrivo> listaschede)
        {
            var NomeStampante = Stampante.ImpostaStampante("SCHEDAPS", null, null, null, InfoGlobali.NomeTerminale, null);
            if (InfoGlobali.LicenzaUso == "616" && Environment.UserName.ToUpper() == "CHECK-OUT")
                NomeStampante = string.Empty;
            var st = new ElsatixXPS(listaschede, new UCArriviSchedaPS());
            if (listaschede[0].swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(NomeStampante, false);
        }

        public static void StampaSchedaPrivacy(ObservableCollection<Schedeprivacy> listaschede)
        {
            // The report receives the current user code under the parameter name CodiceUtente.
            var ele2 = new ParametriReport() { Nome = "CodiceUtente", Valore = InfoGlobali.CodiceUtente };
            var paramList = new List<ParametriReport>() { ele2 };
            var st = new ElsatixRepo("LibreriaStampe", listaschede, "Hotel.SchedaPS.SchedaPrivacy.rdlc", paramList);
            st.ShowDialog();
        }

    }
}
