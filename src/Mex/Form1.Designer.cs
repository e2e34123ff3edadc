namespace Mex
{
   partial class Form1
   {
      
      private System.ComponentModel.IContainer components;
      private System.Windows.Forms.Timer timer1;
      private System.Windows.Forms.Button button1;
      private System.Windows.Forms.Button button2;
      private System.Windows.Forms.Button button3;
      public OpenTK.Graphics.OpenGL.PolygonMode mode;
      private OpenTK.GLControl glControl1;

      private void DisposeComponents()
      {
         if (components != null)
            components.Dispose();
      }

      private void InitializeComponent()
      {
         this.components = new System.ComponentModel.Container();
         this.glControl1 = new OpenTK.GLControl();
         this.timer1 = new System.Windows.Forms.Timer(this.components);
         this.button1 = new System.Windows.Forms.Button();
         this.button2 = new System.Windows.Forms.Button();
         this.button3 = new System.Windows.Forms.Button();
         this.SuspendLayout();
         // 
         // glControl1
         // 
         this.glControl1.BackColor = System.Drawing.Color.Black;
         this.glControl1.Dock = System.Windows.Forms.DockStyle.Fill;
         this.glControl1.Location = new System.Drawing.Point(0, 0);
         this.glControl1.Name = "glControl1";
         this.glControl1.Size = new System.Drawing.Size(484, 462);
         this.glControl1.TabIndex = 0;
         this.glControl1.VSync = false;
         this.glControl1.Paint += new System.Windows.Forms.PaintEventHandler(this.glControl1_Paint);
         this.glControl1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.glControl1_KeyDown);
         this.glControl1.Resize += new System.EventHandler(this.glControl1_Resize);
         this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
         // 
         // button1
         // 
         this.button1.Location = new System.Drawing.Point(118, 425);
         this.button1.Name = "button1";
         this.button1.Size = new System.Drawing.Size(70, 25);
         this.button1.TabIndex = 3;
         this.button1.Text = "Help";
         this.button1.UseVisualStyleBackColor = true;
         this.button1.Click += new System.EventHandler(this.button1_Click);
         // 
         // button2
         // 
         this.button2.Location = new System.Drawing.Point(218, 425);
         this.button2.Name = "button2";
         this.button2.Size = new System.Drawing.Size(70, 25);
         this.button2.TabIndex = 4;
         this.button2.Text = "About";
         this.button2.UseVisualStyleBackColor = true;
         this.button2.Click += new System.EventHandler(this.button2_Click);
         // 
         // button3
         // 
         this.button3.Location = new System.Drawing.Point(315, 425);
         this.button3.Name = "button3";
         this.button3.Size = new System.Drawing.Size(70, 25);
         this.button3.TabIndex = 5;
         this.button3.Text = "E&xit";
         this.button3.UseVisualStyleBackColor = true;
         this.button3.Click += new System.EventHandler(this.button3_Click);
         // 
         // Form1
         // 
         this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
         this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
         this.BackColor = System.Drawing.SystemColors.AppWorkspace;
         this.ClientSize = new System.Drawing.Size(484, 462);
         this.Controls.Add(this.button3);
         this.Controls.Add(this.button2);
         this.Controls.Add(this.button1);
         this.Controls.Add(this.glControl1);
         this.ForeColor = System.Drawing.SystemColors.ControlText;
         this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
         this.Name = "Form1";
         this.Text = "Demonstration of work OpenGL";
         this.ResumeLayout(false);

      }

      protected override void Dispose(bool disposing)
      {
         if (disposing)
            try{DisposeComponents();}
            finally  {base.Dispose(true);}
         else base.Dispose(false);
      }

   }
}
