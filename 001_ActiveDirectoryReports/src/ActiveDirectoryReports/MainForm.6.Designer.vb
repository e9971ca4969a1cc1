Namespace ActiveDirectoryReports
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button337 As System.Windows.Forms.Button
    Friend WithEvents Button338 As System.Windows.Forms.Button
    Friend WithEvents Button339 As System.Windows.Forms.Button
    Friend WithEvents Button340 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel96 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button341 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel97 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button342 As System.Windows.Forms.Button
    Friend WithEvents Button345 As System.Windows.Forms.Button
    Friend WithEvents Button346 As System.Windows.Forms.Button
    Friend WithEvents Button347 As System.Windows.Forms.Button
    Friend WithEvents Button348 As System.Windows.Forms.Button
    Friend WithEvents Button349 As System.Windows.Forms.Button
    Friend WithEvents Button350 As System.Windows.Forms.Button
    Friend WithEvents Button351 As System.Windows.Forms.Button
    Friend WithEvents Button352 As System.Windows.Forms.Button
    Friend WithEvents Button353 As System.Windows.Forms.Button
    Friend WithEvents Button354 As System.Windows.Forms.Button
    Friend WithEvents Button355 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel98 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button356 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel99 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button357 As System.Windows.Forms.Button
    Friend WithEvents Button358 As System.Windows.Forms.Button
    Friend WithEvents Button359 As System.Windows.Forms.Button
    Friend WithEvents Button360 As System.Windows.Forms.Button
    Friend WithEvents Button361 As System.Windows.Forms.Button
    Friend WithEvents Button362 As System.Windows.Forms.Button
    Friend WithEvents Button363 As System.Windows.Forms.Button
    Friend WithEvents Button364 As System.Windows.Forms.Button
    Friend WithEvents Button365 As System.Windows.Forms.Button
    Friend WithEvents Button366 As System.Windows.Forms.Button
    Friend WithEvents Button367 As System.Windows.Forms.Button
    Friend WithEvents Button368 As System.Windows.Forms.Button
    Friend WithEvents Button369 As System.Windows.Forms.Button
    Friend WithEvents Button370 As System.Windows.Forms.Button
    Friend WithEvents Button371 As System.Windows.Forms.Button
    Friend WithEvents Button372 As System.Windows.Forms.Button
    Friend WithEvents Button373 As System.Windows.Forms.Button
    Friend WithEvents Button374 As System.Windows.Forms.Button
    Friend WithEvents Button375 As System.Windows.Forms.Button
    Friend WithEvents Button376 As System.Windows.Forms.Button
    Friend WithEvents Button377 As System.Windows.Forms.Button
    Friend WithEvents Button378 As System.Windows.Forms.Button
    Friend WithEvents Button379 As System.Windows.Forms.Button
    Friend WithEvents Button380 As System.Windows.Forms.Button
    Friend WithEvents Button381 As System.Windows.Forms.Button
    Friend WithEvents Button382 As System.Windows.Forms.Button
    Friend WithEvents Button383 As System.Windows.Forms.Button
    Friend WithEvents Button384 As System.Windows.Forms.Button
    Friend WithEvents Button385 As System.Windows.Forms.Button
    Friend WithEvents Button386 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel100 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
End Class
End Namespace
