/*
 * Wraps a delegate that takes a string so WPF can use it as an ICommand, with a separate predicate
 * deciding whether it may run and CommandManager requery raising CanExecuteChanged.
 */
using System;
using System.Windows.Input;

public class CommandConParametri : ICommand
{
    public Func<string, int> Function { get; set; }

    private Func<object, bool> canExecuteMethod = null;

    public CommandConParametri(Func<string, int> funzione, Func<object, bool> canExecuteMethod)
    {
        Function = funzione;
        this.canExecuteMethod = canExecuteMethod;
    }

    public bool CanExecute(object parameter)
    {
        if (Function != null)
            return canExecuteMethod(parameter);
        return false;
    }

    public void Execute(object parameter)
    {
        if (Function != null)
        {
            // The cast uses as, so any argument that is not a string reaches Function as null, and
            // the int that Function returns is discarded.
            string testo = parameter as string;
            Function(testo);
        }
    }

    public event EventHandler CanExecuteChanged
    {
        add { CommandManager.RequerySuggested += value; }
        remove { CommandManager.RequerySuggested -= value; }
    }
}
