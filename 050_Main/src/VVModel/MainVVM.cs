using System.Collections.Generic;
using System.Linq;
using Libreria;
using Main.DataAccess;
using Main.Model;

namespace Main.ViewModel
{
    /// <summary>
    /// Il menu del programma letto dal database di sistema: le voci (che alimentano il menu e il
    /// tree menu), le abilitazioni delle voci per il profilo dell'utente e i moduli del profilo.
    /// </summary>
    public class MainVVM
    {
        private readonly MainProvider provider = new MainProvider();

        public MainVVM()
        {
            ListaZENRELORMenu = provider.GetZENRELORMenu();
            ListaZENRELORMenuProfilo = provider.GetZENRELORMenuProfilo().Where(z => z.IdProfilo == InfoGlobali.ProfiloUtente).ToList();
            ListaZENRELORModuliProfili = provider.GetZENRELORModuliProfili();
        }

        public List<ZENRELORMenu> ListaZENRELORMenu { get; private set; }
        public List<ZENRELORMenuProfilo> ListaZENRELORMenuProfilo { get; private set; }
        public List<ZENRELORModuliProfili> ListaZENRELORModuliProfili { get; private set; }

        public bool ControlloBackup()
        {
            return provider.ControlloBackup();
        }
    }
}
