/*
 * Tells EF Core how cespitiraccordi maps to the database. Twelve foreign key columns each point at
 * a schedecontabili row, and one collection gathers the cespitivoci rows that reference this row
 * through IdCespitiRaccordi. The account keys keep their column names with no Id prefix. Each
 * navigation pair repeats that name after an underscore, which keeps every relationship distinct.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links a set of ledger accounts to categories. Every foreign key here points at the same
    /// account table, so each needs bridator own navigation pair on both sides for EF Core to map it as
    /// a separate relationship.
    /// </summary>
    public class cespitiraccordi : IEntityTypeConfiguration<Libreria.Model.cespitiraccordi>
    {
        /// <summary>
        /// Every chain adds one foreign key from this entity to schedecontabili. Because the
        /// principal type is the same each time, only the navigation names tell the chains apart,
        /// so no navigation may appear in two chains.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.cespitiraccordi> modelBuilder)
        {
            // schedecontabili must expose a matching collection for each chain, here
            // cespitiraccordi_ContoAcquistoBene. Adding an account column means adding the key
            // property and reference navigation here, plus a new collection on schedecontabili.
            modelBuilder
                .HasOne(z => z.schedecontabili_ContoAcquistoBene)
                .WithMany(z => z.cespitiraccordi_ContoAcquistoBene)
                .HasForeignKey(z => z.ContoAcquistoBene);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoCostoAmmortamentoOrdinario)
                .WithMany(z => z.cespitiraccordi_ContoCostoAmmortamentoOrdinario)
                .HasForeignKey(z => z.ContoCostoAmmortamentoOrdinario);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoCostoAmmortamentoAnticipato)
                .WithMany(z => z.cespitiraccordi_ContoCostoAmmortamentoAnticipato)
                .HasForeignKey(z => z.ContoCostoAmmortamentoAnticipato);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoRivalutazione)
                .WithMany(z => z.cespitiraccordi_ContoRivalutazione)
                .HasForeignKey(z => z.ContoRivalutazione);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoSvalutazione)
                .WithMany(z => z.cespitiraccordi_ContoSvalutazione)
                .HasForeignKey(z => z.ContoSvalutazione);

            // Reinvested gain has bridator own account, apart from the plain gain and loss accounts at
            // the end.
            modelBuilder
                .HasOne(z => z.schedecontabili_ContoPlusvalenzaReinvestita)
                .WithMany(z => z.cespitiraccordi_ContoPlusvalenzaReinvestita)
                .HasForeignKey(z => z.ContoPlusvalenzaReinvestita);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoSpeseIncrementative)
                .WithMany(z => z.cespitiraccordi_ContoSpeseIncrementative)
                .HasForeignKey(z => z.ContoSpeseIncrementative);

            // The three fondo accounts are separate columns and separate relationships even though
            // they all point at schedecontabili rows.
            modelBuilder
                .HasOne(z => z.schedecontabili_ContoFondoAmmortamentoOrdinario)
                .WithMany(z => z.cespitiraccordi_ContoFondoAmmortamentoOrdinario)
                .HasForeignKey(z => z.ContoFondoAmmortamentoOrdinario);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoFondoAmmortamentoAnticipato)
                .WithMany(z => z.cespitiraccordi_ContoFondoAmmortamentoAnticipato)
                .HasForeignKey(z => z.ContoFondoAmmortamentoAnticipato);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoFondoAmmortamentoNonDeducibile)
                .WithMany(z => z.cespitiraccordi_ContoFondoAmmortamentoNonDeducibile)
                .HasForeignKey(z => z.ContoFondoAmmortamentoNonDeducibile);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoMinusvalenze)
                .WithMany(z => z.cespitiraccordi_ContoMinusvalenze)
                .HasForeignKey(z => z.ContoMinusvalenze);

            modelBuilder
                .HasOne(z => z.schedecontabili_ContoPlusvalenze)
                .WithMany(z => z.cespitiraccordi_ContoPlusvalenze)
                .HasForeignKey(z => z.ContoPlusvalenze);

            // cespitivoci declares this link again from the child side with the same key
            // IdCespitiRaccordi; the two declarations describe one relationship and must stay in
            // step.
            modelBuilder
                .HasMany(z => z.cespitivoci)
                .WithOne(z => z.cespitiraccordi)
                .HasForeignKey(z => z.IdCespitiRaccordi);
        }
    }
}
