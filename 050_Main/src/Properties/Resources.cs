using System.Drawing;

namespace Main.Properties
{
    /// <summary>
    /// Risorse del programma. L'icona del programma (iconaprogramma, per l'icona di notifica) non è
    /// nella repository: si usa l'icona di applicazione del sistema.
    /// </summary>
    internal static class Resources
    {
        internal static Icon iconaprogramma => SystemIcons.Application;
    }
}
