/*
 * Uses Codice as the primary key of controllitelematici in place of a conventional Id, so Codice
 * values must be distinct and non-null.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class controllitelematici : IEntityTypeConfiguration<Libreria.Model.controllitelematici>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.controllitelematici> modelBuilder)
    {
        modelBuilder.HasKey(z => z.Codice);
    }
}
