/*
 * Tells Entity Framework Core how the agenti entity links to other tables. It sets up three
 * references to parent rows and seven collections of rows that carry the agent's key. Most of
 * these relationships are described again from the other end by the matching mapping classes, so
 * both sides must stay consistent.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class agenti : IEntityTypeConfiguration<Libreria.Model.agenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.agenti> modelBuilder)
        {
            // Agent belongs to one company, one customer/supplier and one product group, each
            // through bridator own key.
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.agenti).HasForeignKey(z => z.IdAziende);
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.agenti).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasOne(z => z.raggruppamentoarticoli).WithMany(z => z.agenti).HasForeignKey(z => z.IdRaggruppamentoArticoli);
            modelBuilder.HasMany(z => z.agenticlifor).WithOne(z => z.agenti).HasForeignKey(z => z.IdAgenti);
            // agentisubagenti points at agenti twice, so each foreign key gets its own navigation
            // pair. Sharing one pair would leave Entity Framework unable to tell an agent's own
            // rows from the rows that name it as sub-agent.
            modelBuilder.HasMany(z => z.agentisubagenti).WithOne(z => z.agenti).HasForeignKey(z => z.IdAgente);
            modelBuilder.HasMany(z => z.agentisubagenti_IdSubAgente).WithOne(z => z.agenti_IdSubAgente).HasForeignKey(z => z.IdSubAgente);
            modelBuilder.HasMany(z => z.agentiprovvigioni).WithOne(z => z.agenti).HasForeignKey(z => z.IdAgente);
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.agenti).HasForeignKey(z => z.IdAgente);
            modelBuilder.HasMany(z => z.provvigioni).WithOne(z => z.agenti).HasForeignKey(z => z.IdAgente);
            modelBuilder.HasMany(z => z.agentibudget).WithOne(z => z.agenti).HasForeignKey(z => z.IdAgente);
        }
    }
}
