/*
 * Has an empty Configure body, so the entity's keys and columns come only from Entity Framework
 * Core conventions.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tassonomiabilanci : IEntityTypeConfiguration<Libreria.Model.tassonomiabilanci>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tassonomiabilanci> modelBuilder){
        }
    }
}
