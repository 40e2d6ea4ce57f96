/*
 * Checks both command types. The plain command hands Execute's object parameter to its action and
 * CanExecute's parameter to its predicate, and a null predicate counts as always true. The generic
 * command casts the parameter to its type argument, so a string sent to an int command throws, and
 * each RaiseCanExecuteChanged call raises CanExecuteChanged once.
 */
using Controlli.Command;

namespace Controlli.Tests;

public class DelegateCommandTests
{
    [Fact]
    public void Execute_runs_the_action_with_the_parameter()
    {
        object ricevuto = null;
        var comando = new DelegateCommand(o => ricevuto = o, o => true);

        comando.Execute("riga");

        Assert.Equal("riga", ricevuto);
    }

    [Fact]
    public void CanExecute_answers_with_the_predicate_on_the_parameter()
    {
        object ricevuto = null;
        // The predicate records what it was given, which shows that CanExecute passes its own
        // argument through.
        var comando = new DelegateCommand(o => { }, o => { ricevuto = o; return false; });

        Assert.False(comando.CanExecute(7));
        Assert.Equal(7, ricevuto);
    }

    [Fact]
    public void Without_a_predicate_the_command_can_always_run()
    {
        var comando = new DelegateCommand(o => { }, null);

        Assert.True(comando.CanExecute(null));
    }

    [Fact]
    public void Typed_command_hands_the_unboxed_value_to_its_action()
    {
        int ricevuto = 0;
        var comando = new DelegateCommand<int>(n => ricevuto = n, n => n > 0);

        comando.Execute(42);

        Assert.Equal(42, ricevuto);
        Assert.False(comando.CanExecute(0));
    }

    [Fact]
    public void Typed_command_refuses_a_parameter_of_another_type()
    {
        var comando = new DelegateCommand<int>(n => { }, n => true);

        Assert.Throws<InvalidCastException>(() => comando.CanExecute("42"));
    }

    [Fact]
    public void Typed_command_raises_CanExecuteChanged_on_request()
    {
        var comando = new DelegateCommand<int>(n => { });
        int volte = 0;
        comando.CanExecuteChanged += (s, e) => volte++;

        comando.RaiseCanExecuteChanged();

        Assert.Equal(1, volte);
    }
}
