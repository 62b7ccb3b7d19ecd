// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors.Container: the base of components
// that hold editors, such as a bar manager), built on System.ComponentModel.
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors.Container
{
    /// <summary>A component that holds repository items and a tooltip controller for the editors it shows.</summary>
    public class ComponentEditorContainer : Component
    {
        public ComponentEditorContainer() { }
        public ComponentEditorContainer(IContainer container) { container?.Add(this); }
        public virtual RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public virtual ToolTipController ToolTipController { get; set; }
    }
}
