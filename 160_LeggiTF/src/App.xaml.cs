/*
 * Shows the main window and starts its work, first taking a suffix and a destination folder from a
 * single pipe-separated command-line argument if one is given.
 */
using System;
using System.Windows;

namespace LeggiTF
{
    public partial class App : Application
    {
        void Application_Startup(object sender, StartupEventArgs e)
        {
            
            MainWindow prova = new MainWindow();
            if (e.Args.Length==1)
            {
                string startparameter1 = e.Args[0];
                // For "NEW|D:\Rilascio", arr[0] is "NEW" and arr[1] is "D:\Rilascio"; an argument
                // with no pipe throws at arr[1].
                string[] arr = startparameter1.Split(new char[] {'|'});
                prova.suffisso = arr[0];
                prova.nomecartelladestinazione = arr[1];

            }
            prova.Show();
            prova.Esegui();
        }
    }
}
