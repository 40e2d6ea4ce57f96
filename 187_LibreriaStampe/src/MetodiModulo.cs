/*
 * Converts setup-table measures into layout units by dividing by 2.54 and truncating, e.g. 254
 * becomes 100.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica;
using Libreria;
using LibreriaModelStampe;
using LibreriaModelStampe.Model;
using Controlli;

namespace LibreriaStampe;

public static class MetodiModulo
{
  public static int ConvertiMisura(int valoredaconvertire)
  {
    return (int)(valoredaconvertire / 2.54m);
  }
}
