/*
 * Shows a list of projects and lets the user browse each project's folders, drawing every row
 * itself. A double-click on a project switches to content view and loads that project's top level
 * through the manager. A double-click on a folder pushes it onto a stack and lists its children,
 * and GoBack pops that stack, ending back at the project list. SetProjectsList supplies the
 * projects and the manager that the other methods use, so it comes before any navigation. Every
 * view change is rebuilt through Filtering, which applies the word and extension filters, and then
 * raises ViewChangedEvent.
 */
using GeoDropBoxLogin.classes;
using CyveVel;
using CyveVel.Events;
using CyveVel.Model;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace GeoDropBoxLogin.controls
{
    /// <summary>
    /// List box in one of two views: the project list or the contents of one project, with rows
    /// drawn in ExplorerListBox_DrawItem.
    /// </summary>
    class ExplorerListBox : ListBox
    {
        /// <summary>
        /// Unfiltered project list kept so that Filtering and GoBack can rebuild the project view
        /// after Items has been cleared.
        /// </summary>
        private List<Progetto> projects;
        /// <summary>
        /// Source of a project's top-level content, queried again whenever content view is at the
        /// project root.
        /// </summary>
        private SDKManager manager;
        private string _wordFilter = "";
        /// <summary>
        /// Extensions without the leading dot; null or empty lets every file through.
        /// </summary>
        private string[] _extensionsFilter;
        const int PRJ_HEIGHT = 65;
        const int CONTENT_HEIGHT = 40;
        private Types _type;
        /// <summary>
        /// Project opened by the last double-click in project view; it stays set after returning to
        /// the project list.
        /// </summary>
        private Progetto root;
        /// <summary>
        /// Folders entered inside root, with the current folder on top; an empty stack in content
        /// view means the project's top level is shown.
        /// </summary>
        private Stack<ContenutoDirectory> folders = new Stack<ContenutoDirectory>();
        /// <summary>
        /// Raised after a double-click opens a project or folder and after GoBack in content view.
        /// </summary>
        public event EventHandler<EventArgs> ViewChangedEvent;

        private String emptyText;
        public String EmptyText
        {
            get { return this.emptyText; }
            set
            {
                this.emptyText = value;
                // Invalidate repaints the control so a new text can show.
                this.Invalidate();
            }
        }
        public bool IsProjectView
        {
            get { return this.Type == Types.PROJECT; }
        }
        enum Types
        {
            PROJECT, CONTENT
        }

        private Types Type
        {
            get { return this._type; }
            set
            {
                // Switching to project view drops the folder path, so a later project opens at its
                // top level.
                this._type = value;
                if (value == Types.PROJECT)
                    folders.Clear();

                // Project rows are 65 pixels tall to fit name, description and coordinates;
                // content rows are 40.
                this.ItemHeight = value == Types.PROJECT ? ExplorerListBox.PRJ_HEIGHT : ExplorerListBox.CONTENT_HEIGHT;
            }
        }

        public string WordFilter
        {
            get => _wordFilter;
            set
            {
                _wordFilter = value;
                // Filtering clears and refills Items, so any selection is lost when the filter
                // changes.
                Filtering();
            }
        }

        public string[] ExtensionsFilter
        {
            get => _extensionsFilter;
            set
            {
                _extensionsFilter = value;
                Filtering();
            }
        }

        public ExplorerListBox() : base()
        {
            this.SelectedIndex = -1;
            // With OwnerDrawFixed every row uses the single ItemHeight set by Type, and the
            // DrawItem handler paints it.
            this.DrawMode = DrawMode.OwnerDrawFixed;
            this.DrawItem += ExplorerListBox_DrawItem;
            // Goes through the setter so ItemHeight starts at the project row height.
            this.Type = Types.PROJECT;
            this.MouseDoubleClick += new MouseEventHandler(ExplorerListBox_MouseDoubleClick);
        }

        public void SetProjectsList(List<Progetto> projects, SDKManager manager)
        {
            this.SelectedIndex = -1;
            this.Items.Clear();
            this.folders.Clear();
            this.projects = projects;
            this.manager = manager;
            // The setter sets the project row height; the foreach then adds every project with no
            // filter applied until a filter changes.
            this.Type = Types.PROJECT;
            foreach (var item in projects)
            {
                Items.Add(item);
            }
        }

        /// <summary>
        /// Gestisce il dis. degli elementi di questa lista
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void ExplorerListBox_DrawItem(object sender, DrawItemEventArgs e)
        {
            //se la lista è vuota non posso disegnare niente
            const int leftOffset = 5;

            // The background is painted before the early returns so empty or unindexed rows are
            // still cleared.
            e.DrawBackground();

            if (this.Items.Count == 0)
                return;

            if (e.Index == -1) //se non è selezionato non lo posso disegnare
                return;
            //altezza immagini
            const int iconWidth = 32 + 5;
            // Space kept free at the right edge of every row.
            const int actionHotspotWidth = 30;


            string displayName = "";
            //se descrizione non c'è niente
            string description = "";
            string coords = "";
            Image displayImage = null;

            // Projects show name, description and coordinates; folders and files show only their
            // name, so their description and coordinate text stays empty.
            if (this.Items[e.Index] is Progetto)
            {
                Progetto project = (Progetto)this.Items[e.Index];
                displayName = project.NomeProgetto;
                description = project.Descrizione;
                coords = string.Format("[{0}; {1}]", project.Latitudine, project.Longitudine);
                displayImage = GeoDropBoxLogin.Properties.Resources.GDBProject;
            }
            else
            {
                ContenutoDirectory item = (ContenutoDirectory)this.Items[e.Index];

                displayName = item.Name;
                displayImage = item.IsFile ? GeoDropBoxLogin.Properties.Resources.file : GeoDropBoxLogin.Properties.Resources.folder;
            }

            // Layout example: a 300x65 row at y=0 gives inner bounds (5,5) sized 260x55; the name
            // starts at x=42, is 255 wide and as tall as the measured text, and the description
            // fills the rest of the inner height below it.
            using (Font nameFont = new Font("Segoe UI", 12))
            {
                //questo è un rettangolo interno al rettangolo esterno usato come bordo
                Rectangle innerBounds = new Rectangle(e.Bounds.X + leftOffset, e.Bounds.Y + leftOffset,
                    e.Bounds.Width - 2 * leftOffset - actionHotspotWidth, e.Bounds.Height - 2 * leftOffset);

                //nome del progetto
                Rectangle nameBounds = new Rectangle(innerBounds.X + iconWidth, innerBounds.Y,
                    innerBounds.Width - leftOffset, (int)Math.Ceiling(e.Graphics.MeasureString(displayName, nameFont).Height));

                //altezza della descrizione, tolgo quella del nome
                Rectangle descBounds = new Rectangle(nameBounds.Left, nameBounds.Bottom, nameBounds.Width, innerBounds.Height - nameBounds.Height);

                // Text is shortened to the width of its rectangle before drawing, through
                // Utility.CutStringAddDots.
                displayName = Utility.CutStringAddDots(displayName, e.Graphics, nameFont, nameBounds.Width);
                description = Utility.CutStringAddDots(description, e.Graphics, e.Font, descBounds.Width);

                e.Graphics.DrawString(displayName, nameFont, Brushes.Black, nameBounds);
                //brushes utilizzato solo per singolo colore
                e.Graphics.DrawString(description + Environment.NewLine + coords, e.Font, Brushes.Gray, descBounds);

                //icona del progetto 
                Rectangle iconBounds = new Rectangle(innerBounds.X, innerBounds.Y,
                    Properties.Resources.GDBNewProject.Width, Properties.Resources.GDBProject.Height);
                // The icon sits at the top-left of the inner bounds, sized from the project
                // resource images whatever image is drawn.
                e.Graphics.DrawImage(displayImage, iconBounds);

            }

            e.DrawFocusRectangle();
        }

        internal string GetCurrentProjectName()
        {
            if (this.Type == Types.PROJECT)
                return "";

            // Reads the name through a cast of root to NuovoProgetto, which throws
            // InvalidCastException if root is any other Progetto.
            return ((NuovoProgetto)root).NomeProgetto;
        }

        internal int GetCurrentProjectID()
        {
            // Only content view has a current project; project view throws here.
            if (this.Type == Types.PROJECT)
                throw new InvalidOperationException();

            return root.Id;
        }

        internal string ViewPath()
        {
            if (this.Type == Types.PROJECT)
                return "";

            string path = "/";
            ContenutoDirectory item;

            // Popping folders into a second stack puts the outermost folder on top, and pushing
            // each back while popping restores the original order. Example: after entering "a"
            // then "b" the path is "/a/b/"; at the project's top level it is "/".
            Stack<ContenutoDirectory> reversed = new Stack<ContenutoDirectory>(folders.Count);

            while (folders.Count > 0)
                reversed.Push(folders.Pop());
            while (reversed.Count > 0)
            {
                item = reversed.Pop();
                path += item.Name + "/";
                folders.Push(item);
            }

            return path;
        }

        private void ExplorerListBox_MouseDoubleClick(object sender, MouseEventArgs e)
        {
            if (this.SelectedIndex == -1)
                return;

            switch (Type)
            {
                case Types.PROJECT:
                    // Type changes before the items load so that Filtering below takes the content
                    // branch and rows get the content height.
                    this.Type = Types.CONTENT;
                    //la root è proprio un progetto
                    this.root = (Progetto)this.Items[this.SelectedIndex];

                    // The loop fills Items, then Filtering clears and refills it from root with
                    // the current filters applied.
                    List<ContenutoDirectory> items = manager.GetProjectContent(root);

                    this.SelectedIndex = -1;
                    this.Items.Clear();
                    for (short i = 0; i < items.Count; i++)
                    {
                        this.Items.Add(items[i]);
                    }

                    Filtering();

                    ViewChangedEvent?.Invoke(this, new EventArgs());
                    break;
                case Types.CONTENT:

                    ContenutoDirectory ctnd = (ContenutoDirectory)this.Items[this.SelectedIndex];

                    //se è un file non posso aprirlo perciò non faccio niente
                    if (ctnd.IsFile == true)
                        break;

                    else
                    {
                        // The folder is pushed before Filtering runs, because Filtering lists the
                        // children of the folder on top of the stack.
                        folders.Push((ContenutoDirectory)this.Items[this.SelectedIndex]);
                        this.SelectedIndex = -1;
                        this.Items.Clear();
                        for (short i = 0; i < ctnd.Data.Length; i++)
                        {
                            this.Items.Add(ctnd.Data[i]);
                        }

                        Filtering();
                        ViewChangedEvent?.Invoke(this, new EventArgs());
                        break;
                    }
            }
        }

        internal void GoBack()
        {
            switch (Type)
            {
                case Types.PROJECT:
                    //non faccio niente
                    break;
                case Types.CONTENT:

                    if (folders.Count > 0)
                    {
                        // Removes the current folder; whatever is left on top is its parent.
                        ContenutoDirectory ctnd = folders.Pop();

                        if (folders.Count > 0)
                        {
                            ctnd = folders.Peek();
                            this.SelectedIndex = -1;
                            this.Items.Clear();
                            for (short i = 0; i < ctnd.Data.Length; i++)
                            {
                                this.Items.Add(ctnd.Data[i]);
                            }
                        }
                        else
                        {
                            // No parent folder remains, so the project's top level is asked of the
                            // manager again.
                            var content = manager.GetProjectContent(root);
                            this.SelectedIndex = -1;
                            this.Items.Clear();
                            for (short i = 0; i < content.Count; i++)
                            {
                                this.Items.Add(content[i]);
                            }
                        }
                    }
                    else
                    {
                        // Already at the project's top level, so the project list is restored;
                        // SetProjectsList sets Type back to project view.
                        SetProjectsList(projects, manager);
                    }

                    // Every content-view branch, including the return to projects, ends with the
                    // filters reapplied and the event raised.
                    Filtering();
                    ViewChangedEvent?.Invoke(this, new EventArgs());

                    break;
                default:
                    break;
            }
        }

        private void Filtering()
        {
            this.SelectedIndex = -1;
            this.Items.Clear();

            if (this.Type == Types.PROJECT)
            {
                // The null check lets a filter be set before SetProjectsList has supplied any
                // projects.
                foreach (var item in projects ?? new List<Progetto>())
                {
                    // Names are trimmed and lower-cased and the filter lower-cased, so an empty
                    // filter matches all and "Geo" matches "my geodata".
                    if (item.NomeProgetto.Trim().ToLower().Contains(this._wordFilter.ToLower()))
                        this.Items.Add(item);
                }
            }

            else
            {
                if (folders.Count > 0)
                {
                    var folder = folders.Peek();
                    foreach (var item in folder.Data)
                    {
                        FilterItem(item);
                    }
                }
                else
                {
                    // Content at the project's top level is fetched from the manager again on
                    // every filter change.
                    var content = manager.GetProjectContent(root);

                    foreach (var item in content)
                    {
                        FilterItem(item);
                    }
                }
            }
        }

        private void FilterItem(ContenutoDirectory item)
        {
            // Folders are filtered by name only; the extension filter is never applied to them.
            if (!item.IsFile) //cartelle
            {
                if (item.Name.Trim().ToLower().Contains(this._wordFilter.ToLower()))
                {
                    this.Items.Add(item);
                }
            }


            else //file
            {
                if (item.Name.Trim().ToLower().Contains(this._wordFilter.ToLower()))
                {
                    if (_extensionsFilter != null && _extensionsFilter.Length > 0)
                    {
                        foreach (var ext in _extensionsFilter)
                        {
                            // Checks only that ".ext" appears somewhere in the name, so with ext
                            // "pdf" both "a.pdf" and "a.pdf.bak" pass; the break adds the file
                            // once even if several extensions match.
                            if (item.Name.Trim().ToLower().Contains($".{ext.ToLower()}"))
                            {
                                this.Items.Add(item);
                                break;
                            }
                        }
                    }
                    else
                    {
                        this.Items.Add(item);
                    }
                }
            }
        }
    }
}
