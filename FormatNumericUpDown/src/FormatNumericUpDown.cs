using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace FormatNumericUpDown
{
    /// <summary>
    /// 必要な機能を加えたNumericUpDown
    /// ・表示桁数（ゼロ埋め）を任意で設定可能
    /// ・表示する不正値を設定可能
    /// </summary>
    public class FormatNumericUpDown : NumericUpDown
    {
        /// <summary> 
        /// 必要なデザイナー変数です。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 整数桁数（ゼロ埋めに利用　0の場合はゼロ埋めしない）
        /// </summary>
        private int integerPlaces = 0;

        /// <summary>
        /// 最大入力桁数
        /// </summary>
        private int maxLength = 32767;

        /// <summary>
        /// 範囲外の値を指定するかどうかのフラグ
        /// </summary>
        private bool useInvalidValues = false;

        /// <summary>
        /// 範囲外の始めの値
        /// </summary>
        private int invalidValuesMin = 0;

        /// <summary>
        /// 範囲外の終わりの値
        /// </summary>
        private int invalidValuesMax = 0;

        /// <summary>
        /// 最大値と最小値をジャンプさせるかどうかのフラグ
        /// </summary>
        private bool minMaxJump = false;

        /// <summary>
        /// FormatNumericUpDownクラスのインスタンスを初期化
        /// </summary>
        public FormatNumericUpDown()
        {
            InitializeComponent();
        }

        /// <summary> 
        /// 使用中のリソースをすべてクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージ リソースを破棄する場合は true を指定し、その他の場合は false を指定します。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary> 
        /// デザイナー サポートに必要なメソッドです。
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
        }

        /// <summary>
        /// 整数桁数プロパティ
        /// </summary>
        public int IntegerPlaces
        {
            get
            {
                return this.integerPlaces;
            }
            set
            {
                if (value < 0)
                {
                    throw new ArgumentOutOfRangeException();
                }
                this.integerPlaces = value;
            }
        }

        /// <summary>
        /// 最大入力桁数プロパティ
        /// </summary>
        public int MaxLength
        {
            get
            {
                return this.maxLength;
            }
            set
            {
                if (value < 1)
                {
                    throw new ArgumentOutOfRangeException();
                }
                this.maxLength = value;
            }
        }

        /// <summary>
        /// 範囲外の値を指定するかどうかプロパティ
        /// </summary>
        public bool UseInvalidValues
        {
            get
            {
                return this.useInvalidValues;
            }
            set
            {
                this.useInvalidValues = value;
            }
        }

        /// <summary>
        /// 範囲外の値最小値プロパティ
        /// </summary>
        public int InvalidValuesMin
        {
            get
            {
                return this.invalidValuesMin;
            }
            set
            {
                if (value >= Minimum && value <= Maximum && value <= this.invalidValuesMax)
                {
                    // 値が妥当
                }
                else
                {
                    throw new ArgumentOutOfRangeException();
                }
                this.invalidValuesMin = value;
            }
        }

        /// <summary>
        /// 範囲外の値最大値プロパティ
        /// </summary>
        public int InvalidValuesMax
        {
            get
            {
                return this.invalidValuesMax;
            }
            set
            {
                if (value >= Minimum && value <= Maximum && value >= this.invalidValuesMin)
                {
                    // 値が妥当
                }
                else
                {
                    throw new ArgumentOutOfRangeException();
                }
                this.invalidValuesMax = value;
            }
        }

        /// <summary>
        /// 最大値と最小値をジャンプさせるかどうかプロパティ
        /// </summary>
        public bool MinMaxJump
        {
            get
            {
                return this.minMaxJump;
            }
            set
            {
                this.minMaxJump = value;
            }
        }

        /// <summary>
        /// 制御値を設定します
        /// </summary>
        public override string Text
        {
            set
            {
                if (this.integerPlaces == 0)
                {
                    base.Text = value;
                }
                else
                {
                    // ゼロ埋め
                    string format = "{0:".PadRight(this.integerPlaces + 3, '0') + "}";

                    // 整数桁をゼロ埋めして表示
                    base.Text = String.Format(format, this.Value);
                }
            }
        }

        /// <summary>
        /// 値が更新された場合に発生します
        /// </summary>
        /// <param name="e"></param>
        protected override void OnValueChanged(EventArgs e)
        {
            if (this.minMaxJump)
            {
                // 最小値までデクリメントされたなら最大値の手前を
                if (this.Value == this.Minimum)
                {
                    this.Value = this.Maximum - 1;
                }
                // 最大値までインクリメントされたなら最小値の次を
                else if (this.Value == this.Maximum)
                {
                    this.Value = this.Minimum + 1;
                }
            }

            // 不正値が設定されていたら、一番近い値にする。
            if (this.useInvalidValues
                && this.Value >= this.invalidValuesMin
                && this.Value <= this.invalidValuesMax)
            {
                int half = (this.invalidValuesMax - this.invalidValuesMin) / 2;

                if ((this.Value <= this.invalidValuesMin + half && this.invalidValuesMin > this.Minimum)
                    || this.invalidValuesMax >= this.Maximum)
                {
                    this.Value = this.invalidValuesMin - 1;
                }
                else
                {
                    this.Value = this.invalidValuesMax + 1;
                }
            }

            base.OnValueChanged(e);
        }

        /// <summary>
        /// テキストが変更された場合に発生します
        /// </summary>
        /// <param name="e"></param>
        protected override void OnTextChanged(EventArgs e)
        {
            // 最大入力桁数を超えていたら制限する
            if (this.Text.Length >= this.maxLength)
            {
                base.Text = this.Text.Substring(0, this.maxLength);
            }

            base.OnTextChanged(e);
        }
    }
}
