/*
 * A Windows Forms text box that only accepts a date. Key handlers let digits, dots, backspace,
 * Enter and copy through, Delete switches to a null state that shows NullText, and validation on
 * Enter or focus loss either rewrites the text as a parsed date or shows an ErrorProvider message.
 * The private IsNull flag is the shared state: Value, DBValue and validation check it first, and
 * setting it true replaces Text. Every text change raises ValueChanged with a validity flag and
 * the current Value. ReadOnly is kept in its own field, so the base box stays editable and the key
 * handlers block edits instead.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace myDateTextBox
{
    [ToolboxBitmap(typeof(System.Windows.Forms.TextBox))]
    public class DateTextbox : TextBox
    {
        /// <summary>
        /// Signature of ValueChanged handlers, which receive a snapshot of validity and value taken
        /// at the moment the text changed.
        /// </summary>
        public delegate void ValueChangedEventHandler(object sender, DateTextboxEventArgs e);

        /// <summary>
        /// Immutable pair of results computed in OnTextChanged: whether Text parses as a date, and
        /// the resulting Value.
        /// </summary>
        public class DateTextboxEventArgs
        {
            private bool m_IsValid;
            private DateTime m_Value;

            public DateTextboxEventArgs(bool f_IsValid, DateTime f_Value)
            {
                m_IsValid = f_IsValid;
                m_Value = f_Value;
            }

            public bool IsValid
            {
                get
                {
                    return m_IsValid;
                }
            }

            public DateTime Value
            {
                get
                {
                    return m_Value;
                }
            }
        }

        private ValueChangedEventHandler ValueChangedEvent = null;

        private string m_NullText;
        private bool m_Readonly;
        private bool m_IsNull;
        private ErrorProvider m_EP;
        private string m_ErrorText = "Das eingegebene Datum ist ungültig !!!";

        [Description("Wird bei jeder Änderung des Textboxinhaltes ausgelöst."), Category("DateTextbox")]
        public event ValueChangedEventHandler ValueChanged
        {
            // Synchronized locks on the instance, so concurrent subscribe and unsubscribe calls
            // cannot lose a combined delegate.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                ValueChangedEvent = (ValueChangedEventHandler)Delegate.Combine(ValueChangedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                ValueChangedEvent = (ValueChangedEventHandler)Delegate.Remove(ValueChangedEvent, value);
            }
        }

        private void OnClickCopy()
        {
            // Clipboard.SetText throws on an empty string, so an empty box only clears the clipboard.
            Clipboard.Clear();
            if (!string.IsNullOrEmpty(Text))
            {
                Clipboard.SetText(Text);
            }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);

            // Ctrl+C arrives in KeyPress as control character 3; it is let through before the
            // ReadOnly check so copying works even when editing is blocked.
            if (e.KeyChar == (char)3) // Copy ! Always !
            {
                e.Handled = false;
            }
            else if (ReadOnly == true) // No changes...
            {
                e.Handled = true;
            }
            else if ((e.KeyChar >= '0' && e.KeyChar <= '9') || e.KeyChar == '.' || e.KeyChar == '\b') // Backspace
            {
                // In the null state the box shows NullText, so selecting everything first makes
                // the typed digit replace that text instead of being appended to it.
                if (m_IsNull)
                {
                    SelectAll(); // Wenn NULLDATE (<No Date>) bzw IsNull True ist, alle Änderungen mit einer Taste löschen.
                }
                m_IsNull = false;
                e.Handled = false; // Eingabe ganz normal durchreichen
            }
            else if (e.KeyChar == '\r')
            {
                // Enter validates and normalizes the text, then selects it for retyping; marking
                // it handled keeps the carriage return out of the box.
                ValidateTextboxEntry();
                SelectAll();
                e.Handled = true;
            }
            else // Jede andere Eingabe stoppen
            {
                e.Handled = true;
            }
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);

            if (e.Control == true && e.KeyCode == Keys.C) // Copy! Always!
            {
                e.Handled = false;
            }
            else if (ReadOnly == true)
            {
                e.Handled = true;
            }
            else if (e.KeyCode == Keys.Delete)
            {
                // Delete does not remove one character but puts the whole box into the null state;
                // handled stops the base box from also deleting.
                IsNull = true;
                e.Handled = true;
            }
        }

        protected override void OnValidating(CancelEventArgs e)
        {
            base.OnValidating(e);
            // A false result cancels validation, which keeps focus in the box until the text is a
            // date or the box is null.
            e.Cancel = !(ValidateTextboxEntry());
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            this.SelectAll();
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);

            ValueChangedEventHandler Temp = ValueChangedEvent;
            if (Temp != null)
            {
                // Value reads Text again, so for an invalid or null entry handlers receive IsValid
                // false and DateTime.MinValue.
                Temp(this, new DateTextboxEventArgs(Information.IsDate(Text), Value));
            }
        }

        [Description("Datumswert der Eingabe im Format dd.MM.yyyy. Bei ungültigem Datum oder gelöschtem Datum wird SBNULL.VALUE zurückgegen."), Category("DateTextbox")]
        public object DBValue
        {
            get
            {
                // DateTime.MinValue acts as the null marker, so a real date equal to MinValue also
                // reads back as DBNull.
                if (DateTime.Compare(Value, DateTime.MinValue) == 0) // Null-Datum
                {
                    return DBNull.Value;
                }
                else
                {
                    return Value;
                }
            }

            set
            {
                // DBNull maps to the MinValue marker, which the Value setter turns into the null
                // state; any other object goes through Conversions.ToDate.
                if (value == DBNull.Value)
                {
                    Value = DateTime.MinValue;
                }
                else
                {
                    Value = Conversions.ToDate(value);
                }
            }
        }

        [Category("DateTextbox"), Description("Datumswert der Eingabe im Format dd.MM.yyyy. Bei ungültigem Datum oder gelöschtem datum wird NOTHING zurückgegen.")]
        public DateTime Value
        {
            get
            {
                // The null check must come first because NullText could itself parse as a date.
                if (IsNull == true)
                {
                    return DateTime.MinValue;
                }
                else if (Information.IsDate(Text) == false)
                {
                    return DateTime.MinValue;
                }

                // Date drops any time part, so text that includes a time yields midnight of that
                // day.
                return DateAndTime.DateValue(Text).Date;
            }
            set
            {
                // MinValue enters the null state and leaves the previous text to be replaced by
                // NullText inside the IsNull setter.
                if (DateTime.Compare(value, DateTime.MinValue) == 0) // Null-Datum
                {
                    IsNull = true;
                }
                else
                {
                    IsNull = false;
                    // The "d" pattern is the current culture's short date, so the shown format
                    // follows the culture rather than a fixed dd.MM.yyyy.
                    Text = value.ToString("d");
                }
            }
        }

        [Category("DateTextbox"), Description("Gibt an, ob Eingaben erlaubt sind, oder verworfen werden. <Strg><C> (Clipborad-Copy) ist davon ausgenommen und steht immer zur Verfügung.")]
        public new bool ReadOnly
        {
            get
            {
                return m_Readonly;
            }
            set
            {
                m_Readonly = value;
            }
        }

        [Description("Der Text, der bei Value=Nothing oder Value=DBnull.value anezeigt wird."), Category("DateTextbox")]
        public string NullText
        {
            get
            {
                return m_NullText;
            }
            set
            {
                m_NullText = value;
                // While null, the new text is shown at once; otherwise it is only stored for the
                // next time the box becomes null.
                if (m_IsNull)
                {
                    Text = m_NullText;
                }
            }
        }

        [Description("Der Text, der bei ungültigem Datum zur Zeit der Validierung im Errorprovider angezeigt wird."), Category("DateTextbox")]
        public string ErrorText
        {
            get
            {
                return m_ErrorText;
            }
            set
            {
                m_ErrorText = value;
            }
        }

        #region Private Methods
        /// <summary>
        /// Clears any earlier error first so a stale message disappears once the entry becomes
        /// valid or null; returns true for null or parseable text.
        /// </summary>
        private bool ValidateTextboxEntry()
        {
            m_EP.SetError(this, "");
            if (IsNull == true) // Wenn NullDate erlaubt :-)
            {
                return true;
            }
            else if (Information.IsDate(Text) == false) // Fehler auslösen
            {
                m_EP.SetError(this, m_ErrorText);
            }
            else
            {
                // Rewriting Text normalizes the entry and raises ValueChanged again through
                // OnTextChanged.
                Text = Conversions.ToString(DateAndTime.DateValue(Text)); // Eingabe entsprechend bereinigen
                return true;
            }

            return false;
        }

        private bool IsNull
        {
            get
            {
                return m_IsNull;
            }
            set
            {
                // The flag is set before Text is replaced so that the resulting OnTextChanged
                // already sees the null state and reports MinValue.
                m_IsNull = value;
                if (m_IsNull)
                {
                    Text = NullText;
                    SelectionStart = 0;
                    SelectAll();
                }
            }
        }
        #endregion

        #region Context-Menu
        private MenuItem m_MenuItem;

        private void m_MenuItem_Click(object sender, EventArgs e)
        {
            OnClickCopy();
        }
        #endregion

        public DateTextbox()
        {
            // The error provider is attached here with an empty message, so nothing is shown until
            // the first failed validation.
            m_EP = new ErrorProvider();
            m_EP.SetIconAlignment(this, ErrorIconAlignment.MiddleRight);
            m_EP.SetError(this, ""); // Nichts anzeigen

            // Ten characters fit a two-digit day and month, a four-digit year and two dots.
            MaxLength = 10; // dd.mm.yyyy
            // NullText must be assigned before IsNull is set true, because the IsNull setter
            // copies it into Text.
            m_NullText = "<Kein Datum>";
            m_Readonly = false;
            IsNull = true;

            // Replaces the default context menu, so cut, paste and delete are not offered by
            // right-click; only copy remains.
            ContextMenu = new ContextMenu();
            m_MenuItem = new MenuItem();
            // Ein Menüeintrag reicht!
            m_MenuItem.Text = "&Kopieren";
            m_MenuItem.Shortcut = Shortcut.CtrlC;
            m_MenuItem.ShowShortcut = true;
            m_MenuItem.Click += m_MenuItem_Click;
            ContextMenu.MenuItems.Add(0, m_MenuItem);
        }
    }
}
