/*
 * Maps deposito as the hub of many relations. It belongs to an aziende and an aziendeattivita,
 * refers to itself through IdDeposito, and is parent to many child types. Some children reach it
 * through more than one key, such as movimentimagazzino via IdDeposito and IdDepositoCollegato, so
 * each relation is told apart by its own navigation pair. Child configurations such as
 * depositoperiodoutilizzo and depositopulizie declare the same relations from their end, and those
 * must agree with these.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class deposito : IEntityTypeConfiguration<Libreria.Model.deposito>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.deposito> modelBuilder )
		{
			modelBuilder.HasMany<Libreria.Model.articolideposito>( z => z.articolideposito ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );

			// Self-reference: both declarations describe the same relation from bridator two ends and
			// share the key IdDeposito, so they must stay consistent.
			modelBuilder.HasOne<Libreria.Model.deposito>( z => z.deposito_IdDeposito ).WithMany( z => z.deposito_IdDepositos ).HasForeignKey( z => z.IdDeposito );

			// deposito_IdDepositos collects the deposito rows whose IdDeposito refers to this one.
			modelBuilder.HasMany<Libreria.Model.deposito>( z => z.deposito_IdDepositos ).WithOne( z => z.deposito_IdDeposito ).HasForeignKey( z => z.IdDeposito );

			// Two parents: aziende through IdAziende and aziendeattivita through
			// IdAziendeAttivita.
			modelBuilder.HasOne<Libreria.Model.aziende>( z => z.aziende ).WithMany( z => z.deposito ).HasForeignKey( z => z.IdAziende );
			modelBuilder.HasOne<Libreria.Model.aziendeattivita>( z => z.aziendeattivita ).WithMany( z => z.deposito ).HasForeignKey( z => z.IdAziendeAttivita );

			// articoli refer to a deposito through IdDepositoPreferenziale, and reparti through a
			// key named just Deposito. These foreign keys therefore do not follow the IdDeposito
			// naming.
			modelBuilder.HasMany<Libreria.Model.articoli>( z => z.articoli ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDepositoPreferenziale );
			modelBuilder.HasMany<Libreria.Model.reparti>( z => z.reparti ).WithOne( z => z.deposito ).HasForeignKey( z => z.Deposito );
			modelBuilder.HasMany<Libreria.Model.movimentimagazzino>( z => z.movimentimagazzino ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			// This is a second relation to movimentimagazzino, via IdDepositoCollegato with its
			// own navigation pair, so one movement can point at two deposito rows.
			modelBuilder.HasMany<Libreria.Model.movimentimagazzino>( z => z.movimentimagazzino_IdDepositoCollegato ).WithOne( z => z.deposito_IdDepositoCollegato ).HasForeignKey( z => z.IdDepositoCollegato );
			modelBuilder.HasMany<Libreria.Model.movimentimagazzinoarticoli>( z => z.movimentimagazzinoarticoli ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			// raccordihotelmovimenti uses IdDepositoScarico as its key to deposito.
			modelBuilder.HasMany<Libreria.Model.raccordihotelmovimenti>( z => z.raccordihotelmovimenti ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDepositoScarico );
			modelBuilder.HasMany<Libreria.Model.movimentimagazzinoesistenza>( z => z.movimentimagazzinoesistenza ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			modelBuilder.HasMany<Libreria.Model.movimentihaccp>( z => z.movimentihaccp ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			modelBuilder.HasMany<Libreria.Model.movimentiapp>( z => z.movimentiapp ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			// movimentiapp likewise has two relations: IdDeposito above and IdDepositoCarico here,
			// each with bridator own navigation pair.
			modelBuilder.HasMany<Libreria.Model.movimentiapp>( z => z.movimentiapp_IdDepositoCarico ).WithOne( z => z.deposito_IdDepositoCarico ).HasForeignKey( z => z.IdDepositoCarico );
			modelBuilder.HasMany<Libreria.Model.depositotemperature>( z => z.depositotemperature ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			modelBuilder.HasMany<Libreria.Model.depositopulizie>( z => z.depositopulizie ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );
			modelBuilder.HasMany<Libreria.Model.depositoperiodoutilizzo>( z => z.depositoperiodoutilizzo ).WithOne( z => z.deposito ).HasForeignKey( z => z.IdDeposito );

			// sianCapacita uses precision 13 and scale 3, meaning ten integer digits and three
			// decimals, up to 9999999999.999.
			modelBuilder.Property( x => x.sianCapacita ).HasPrecision( 13, 3 );
		}
	}
}
