using System.Collections.Generic;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;

namespace Libreria
{
    /// <summary>
    /// Moves between the user controls of a page. Each page keeps its controls on a stack
    /// (ListaUC) whose base control sits in the page's Grid; the top of the stack is the one shown
    /// in that Grid.
    /// </summary>
    public static class InfoPage
    {
        /// <summary>
        /// Shows a new control of type T over the current one: it is pushed on the stack and takes
        /// the current control's place in the Grid, so EsciPage brings the current one back.
        /// </summary>
        public static void VediPage<T>(Stack<UserControl> listaUC, object model) where T : UserControl
        {
            UserControl ucCorrente = listaUC.Peek();
            T ucNuovo = CreaUC<T>(model);
            listaUC.Push(ucNuovo);
            Sostituisci(ucCorrente, ucNuovo);
        }

        /// <summary>
        /// Replaces the current control with a new control of type T: the current one leaves the
        /// stack, so EsciPage goes back to the control that was below it.
        /// </summary>
        public static void CambiaPage<T>(Stack<UserControl> listaUC, object model) where T : UserControl
        {
            UserControl ucCorrente = listaUC.Pop();
            T ucNuovo = CreaUC<T>(model);
            listaUC.Push(ucNuovo);
            Sostituisci(ucCorrente, ucNuovo);
        }

        /// <summary>
        /// Leaves the current control and shows again the one below it on the stack.
        /// </summary>
        public static void EsciPage(Stack<UserControl> listaUC)
        {
            UserControl ucCorrente = listaUC.Pop();
            Sostituisci(ucCorrente, listaUC.Peek());
        }

        /// <summary>
        /// Sizes a control to the working area of the screen, less the room that the main window's
        /// menu and borders take.
        /// </summary>
        public static void ImpostaDimensioniSchermo(UserControl uc)
        {
            uc.Width = SystemParameters.WorkArea.Width - 50;
            uc.Height = SystemParameters.WorkArea.Height - 150;
        }

        /// <summary>
        /// The controls take their view model in their constructor; one with no such constructor
        /// gets it as its DataContext.
        /// </summary>
        private static T CreaUC<T>(object model) where T : UserControl
        {
            if (model != null)
            {
                ConstructorInfo ctor = typeof(T).GetConstructor(new[] { model.GetType() });
                if (ctor != null)
                    return (T)ctor.Invoke(new[] { model });
            }
            T uc = (T)System.Activator.CreateInstance(typeof(T));
            if (model != null)
                uc.DataContext = model;
            return uc;
        }

        private static void Sostituisci(UserControl ucVecchio, UserControl ucNuovo)
        {
            if (ucVecchio.Parent is Panel panel)
            {
                int indice = panel.Children.IndexOf(ucVecchio);
                panel.Children.Remove(ucVecchio);
                panel.Children.Insert(indice, ucNuovo);
            }
            else if (ucVecchio.Parent is ContentControl contenitore)
                contenitore.Content = ucNuovo;
        }
    }
}
