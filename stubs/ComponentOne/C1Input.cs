// Stand-in for the ComponentOne C1NumericEdit input box (namespace C1.Win.C1Input): a working
// replacement written from the project's callers, over the WinForms TextBox. Only the members the
// code calls; the designer's format/mask/validation settings (read from resources) are kept as set.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue }
    [Flags] public enum FormatInfoInheritFlags { None = 0, FormatType = 1, CustomFormat = 2, NullText = 4, EmptyAsNull = 8, TrimStart = 16, TrimEnd = 32, All = 63 }
    [Flags] public enum MaskInfoInheritFlags { None = 0, All = 1 }
    [Flags] public enum NumberStyleFlags { None = 0, AllowLeadingWhite = 1, AllowTrailingWhite = 2, AllowLeadingSign = 4, AllowTrailingSign = 8, AllowParentheses = 16, AllowDecimalPoint = 32, AllowThousands = 64, AllowExponent = 128, AllowCurrencySymbol = 256, AllowHexSpecifier = 512 }
    [Flags] public enum ParseInfoInheritFlags { None = 0, All = 1 }
    [Flags] public enum PostValidationInheritFlags { None = 0, All = 1 }
    public enum PostValidationTypeEnum { ValuesAndIntervals, PostValidatingEvent }
    [Flags] public enum PreValidationInheritFlags { None = 0, All = 1 }
    public enum PreValidationTypeEnum { ExactList, Wildcards, RegularExpression, PreValidatingEvent }
    [Flags] public enum RegexOptionFlags { None = 0, IgnoreCase = 1 }
    public enum ShowLiteralsEnum { FreeFormat, DisplayOnly, WhileEditing }

    public class UIStrings { public string[] Content { get; set; } }

    public class FormatInfo
    {
        public FormatInfoInheritFlags Inherit { get; set; }
    }

    public class MaskInfo
    {
        public MaskInfoInheritFlags Inherit { get; set; }
        public bool AutoTabWhenFilled { get; set; }
        public bool CopyWithLiterals { get; set; }
        public char PromptChar { get; set; } = '_';
        public ShowLiteralsEnum ShowLiterals { get; set; }
        public char StoredEmptyChar { get; set; }
    }

    public class ParseInfo
    {
        public ParseInfoInheritFlags Inherit { get; set; }
        public NumberStyleFlags NumberStyle { get; set; }
    }

    public class PostValidation
    {
        public PostValidationInheritFlags Inherit { get; set; }
        public PostValidationTypeEnum Validation { get; set; }
    }

    public class PreValidation
    {
        public PreValidationInheritFlags Inherit { get; set; }
        public string ItemSeparator { get; set; }
        public string PatternString { get; set; }
        public RegexOptionFlags RegexOptions { get; set; }
        public PreValidationTypeEnum Validation { get; set; }
    }

    public class ErrorInfo
    {
        public bool BeepOnError { get; set; }
        public string ErrorMessage { get; set; }
        public string ErrorMessageCaption { get; set; }
        public bool ShowErrorMessage { get; set; } = true;
    }

    /// <summary>Settings of the drop-down calculator (kept as set; the stand-in edits by keyboard).</summary>
    public class Calculator
    {
        public string AccessibleDescription { get; set; }
        public string AccessibleName { get; set; }
        public Image BackgroundImage { get; set; }
        public ImageLayout BackgroundImageLayout { get; set; }
        public FlatStyle ButtonFlatStyle { get; set; }
        public string DisplayFormat { get; set; }
        public Font Font { get; set; }
        public bool FormatOnClose { get; set; }
        public RightToLeft RightToLeft { get; set; }
        public string StoredFormat { get; set; }
        public UIStrings UIStrings { get; } = new UIStrings();
        public Color BackColor { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }
    }

    /// <summary>Numeric entry box: Value is the number typed (DBNull when empty), ValueChanged follows it.</summary>
    public class C1NumericEdit : TextBox, ISupportInitialize
    {
        private object mValue = DBNull.Value;
        private Type mDataType = typeof(decimal);
        private bool mSetting;

        public C1NumericEdit() { TextAlign = HorizontalAlignment.Right; }

        public event EventHandler ValueChanged;

        public Calculator Calculator { get; } = new Calculator();
        /// <summary>
        /// DisplayFormat and EditFormat are never read in this stub, so Text always shows the
        /// number in the current culture's default format, while C1NumericEdit formats the
        /// displayed and edited text by these settings.
        /// </summary>
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public ErrorInfo ErrorInfo { get; } = new ErrorInfo();
        public MaskInfo MaskInfo { get; } = new MaskInfo();
        public ParseInfo ParseInfo { get; } = new ParseInfo();
        /// <summary>
        /// PostValidation, PreValidation and ErrorInfo are stored but never applied in this stub,
        /// so any text that parses as a number is accepted with no beep or message, unlike
        /// C1NumericEdit, which checks input against its validation settings and reports errors as
        /// ErrorInfo directs.
        /// </summary>
        public PostValidation PostValidation { get; } = new PostValidation();
        public PreValidation PreValidation { get; } = new PreValidation();
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }
        public Padding ImagePadding { get; set; }
        public string DropDownFormClassName { get; set; }

        /// <summary>Type of Value (numbers parsed from the text are converted to it).</summary>
        public Type DataType { get { return mDataType; } set { mDataType = value ?? typeof(decimal); } }

        /// <summary>The number shown, DBNull.Value when the box is empty.</summary>
        [Bindable(true)]
        public object Value
        {
            get { return mValue; }
            set
            {
                object v = Convert(value);
                mSetting = true;
                try { Text = Format(v); } finally { mSetting = false; }
                SetValue(v);
            }
        }
        public bool ValueIsDbNull { get { return mValue == null || mValue is DBNull; } set { if (value) Value = DBNull.Value; } }

        private object Convert(object v)
        {
            if (v == null || v is DBNull) return DBNull.Value;
            if (v is string)
            {
                var s = ((string)v).Trim();
                if (s.Length == 0) return DBNull.Value;
                double d;
                if (!double.TryParse(s, NumberStyles.Float | NumberStyles.AllowThousands, CultureInfo.CurrentCulture, out d)) return mValue;
                v = d;
            }
            return System.Convert.ChangeType(v, mDataType, CultureInfo.CurrentCulture);
        }
        private string Format(object v)
        {
            if (v == null || v is DBNull) return string.Empty;
            var f = v as IFormattable;
            return f != null ? f.ToString(null, CultureInfo.CurrentCulture) : v.ToString();
        }
        private void SetValue(object v)
        {
            if (Equals(v, mValue)) return;
            mValue = v;
            OnValueChanged(EventArgs.Empty);
        }
        protected virtual void OnValueChanged(EventArgs e) => ValueChanged?.Invoke(this, e);

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (mSetting) return;
            try { SetValue(Convert(Text)); } catch (FormatException) { } catch (OverflowException) { }
        }
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            // Digits, sign, separators and control keys only.
            var nf = CultureInfo.CurrentCulture.NumberFormat;
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '-' && e.KeyChar != '+' && e.KeyChar != 'e' && e.KeyChar != 'E'
                && nf.NumberDecimalSeparator.IndexOf(e.KeyChar) < 0 && nf.NumberGroupSeparator.IndexOf(e.KeyChar) < 0) e.Handled = true;
            base.OnKeyPress(e);
        }
        protected override void OnLeave(EventArgs e)
        {
            base.OnLeave(e);
            mSetting = true;
            try { Text = Format(mValue); } finally { mSetting = false; }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
