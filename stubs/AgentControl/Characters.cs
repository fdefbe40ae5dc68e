// Stand-in for the Agent server's characters (see AgentCtl.cs): a character is a small window
// that shows its name, the last animation played and the last words spoken, and prints each of
// them to standard output in place of the animation and the speech engine.
namespace AgentControl
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Windows.Forms;
    using AgentObjects;

    public class Characters : IAgentCtlCharacters
    {
        private readonly EventsConnectionPoint events;
        private readonly Dictionary<string, Character> loaded = new Dictionary<string, Character>();

        public Characters(EventsConnectionPoint events)
        {
            this.events = events;
        }

        public IAgentCtlRequest Load(string CharacterID, object LoadKey)
        {
            // LoadKey is ignored and no character file is read, unlike Agent, which loads the
            // character from the file or path in LoadKey.
            loaded[CharacterID] = new Character(CharacterID, events);
            return new Request();
        }

        public IAgentCtlCharacterEx Character(string CharacterID) => loaded[CharacterID];

        public IAgentCtlCharacterEx this[string CharacterID] => throw new NotSupportedException();
        public IEnumerator GetEnumerator() => throw new NotSupportedException();
        public void Unload(string CharacterID) => throw new NotSupportedException();
    }

    public class Request : IAgentCtlRequest
    {
    }

    public class Character : IAgentCtlCharacterEx
    {
        private readonly EventsConnectionPoint events;
        private readonly Commands commands = new Commands();
        private readonly CharacterWindow window;

        public Character(string id, EventsConnectionPoint events)
        {
            Name = id;
            this.events = events;
            window = new CharacterWindow(this);
        }

        public string Name { get; set; }
        public string TTSModeID { get; set; }
        public IAgentCtlCommandsEx Commands => commands;

        public short Left { get => (short)window.Left; set => window.Left = value; }
        public short Top { get => (short)window.Top; set => window.Top = value; }
        public short Height { get => (short)window.Height; set => window.Height = value; }
        public short Width { get => (short)window.Width; set => window.Width = value; }

        public IAgentCtlRequest Play(string Animation)
        {
            // Only prints the name and repaints the window, unlike Agent, which queues the
            // animation and plays its frames; the returned request carries nothing.
            Console.WriteLine(Name + " plays " + Animation);
            window.Show(Animation, window.Words);
            return new Request();
        }

        public IAgentCtlRequest Speak(object Text, object Url)
        {
            // Url is ignored and nothing is heard, unlike Agent, which speaks Text through the
            // text-to-speech engine or plays the sound file named in Url, with the words in a
            // balloon.
            Console.WriteLine(Name + " says: " + Text);
            window.Show(window.Animation, Convert.ToString(Text));
            return new Request();
        }

        public IAgentCtlRequest MoveTo(short x, short y, object Speed)
        {
            // Moves at once and ignores Speed, unlike Agent, which animates the move over the time
            // Speed gives.
            window.Location = new Point(x, y);
            return new Request();
        }

        public IAgentCtlRequest Show(object Fast)
        {
            // Fast is ignored and no Showing animation plays, unlike Agent, which plays it unless
            // Fast is true.
            window.Show();
            return new Request();
        }

        /// <summary>
        /// Nothing is queued here, so there is nothing to stop.
        /// </summary>
        public void Stop(object Request)
        {
        }

        /// <summary>
        /// Raised by a click on the window; Shift carries Shift 1, Ctrl 2 and Alt 4.
        /// </summary>
        public void RaiseClick(short button)
        {
            Point at = Control.MousePosition;
            events.Raise(sink => sink.Click(Name, button, (short)((int)Control.ModifierKeys >> 16), (short)at.X, (short)at.Y));
        }

        public void RaiseDblClick()
        {
            Point at = Control.MousePosition;
            // Always passes button 1, whichever button was double-clicked, unlike Agent, which
            // reports the actual button.
            events.Raise(sink => sink.DblClick(Name, 1, (short)((int)Control.ModifierKeys >> 16), (short)at.X, (short)at.Y));
        }

        /// <summary>
        /// The command chosen from the popup menu, in place of one heard by the speech recogniser.
        /// </summary>
        public void RaiseCommand(string name)
        {
            events.Raise(sink => sink.Command(new UserInput(name)));
        }

        /// <summary>
        /// The popup menu of a right click: the commands' captions, in the order they were added.
        /// </summary>
        public ContextMenuStrip PopupMenu()
        {
            ContextMenuStrip menu = new ContextMenuStrip();
            // Lists every command, including those with Visible or Enabled false, unlike Agent,
            // which leaves invisible commands out of its popup menu.
            foreach (Command command in commands.All)
            {
                string name = command.Name;
                menu.Items.Add(command.Caption, null, (sender, e) => RaiseCommand(name));
            }
            return menu;
        }

        public IAgentCtlBalloonEx Balloon => throw new NotSupportedException();
        public string Description { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Visible => throw new NotSupportedException();
        public int Speed => throw new NotSupportedException();
        public int Pitch => throw new NotSupportedException();
        public bool IdleOn { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Activate(object State) => throw new NotSupportedException();
        public IAgentCtlRequest Get(string Type, string Name, object Queue) => throw new NotSupportedException();
        public IAgentCtlRequest Wait(object WaitForRequest) => throw new NotSupportedException();
        public IAgentCtlRequest Interrupt(object InterruptRequest) => throw new NotSupportedException();
        public IAgentCtlRequest GestureAt(short x, short y) => throw new NotSupportedException();
        public IAgentCtlRequest Hide(object Fast) => throw new NotSupportedException();
        public void StopAll(object Types) => throw new NotSupportedException();
        public short MoveCause => throw new NotSupportedException();
        public short VisibilityCause => throw new NotSupportedException();
        public bool HasOtherClients => throw new NotSupportedException();
        public bool SoundEffectsOn { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string ExtraData => throw new NotSupportedException();
        public bool ShowPopupMenu(short x, short y) => throw new NotSupportedException();
        public bool AutoPopupMenu { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool HelpModeOn { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public int HelpContextID { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public short Active => throw new NotSupportedException();
        public bool Listen(bool Listen) => throw new NotSupportedException();
        public int LanguageID { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string SRModeID { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string HelpFile { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string GUID => throw new NotSupportedException();
        public short OriginalHeight => throw new NotSupportedException();
        public short OriginalWidth => throw new NotSupportedException();
        public IAgentCtlRequest Think(string Text) => throw new NotSupportedException();
        public string Version => throw new NotSupportedException();
        public IAgentCtlAnimationNames AnimationNames => throw new NotSupportedException();
        public int SRStatus => throw new NotSupportedException();
    }

    /// <summary>
    /// The character's window: without border, and without taking the focus, so that keys sent
    /// to the focused window still reach the window that had the focus.
    /// </summary>
    public class CharacterWindow : Form
    {
        private readonly Character character;

        public CharacterWindow(Character character)
        {
            this.character = character;
            FormBorderStyle = FormBorderStyle.None;
            ShowInTaskbar = false;
            TopMost = true;
            StartPosition = FormStartPosition.Manual;
            Size = new Size(128, 128);
            BackColor = Color.MidnightBlue;
            ForeColor = Color.White;
        }

        public string Animation { get; private set; }
        public string Words { get; private set; }

        /// <summary>
        /// A popup window: the window manager leaves it unmanaged, so a click on it does not
        /// take the focus from the window that had it.
        /// </summary>
        protected override CreateParams CreateParams
        {
            get
            {
                CreateParams cp = base.CreateParams;
                cp.Style |= unchecked((int)0x80000000);
                return cp;
            }
        }

        public void Show(string animation, string words)
        {
            Animation = animation;
            Words = words;
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.DrawString(character.Name + "\n" + Animation + "\n\n" + Words, Font, Brushes.White, ClientRectangle);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
                character.RaiseClick(1);
            else if (e.Button == MouseButtons.Right)
                character.PopupMenu().Show(this, e.Location);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            character.RaiseDblClick();
        }
    }
}
