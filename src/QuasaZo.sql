-- The database that QuasaZo reads through MainForm.Conn.
-- Models of a device, matched on the first six characters of its address (DeviceID LIKE '001A7D%').
CREATE TABLE DevicesImage (DeviceID TEXT, DeviceName TEXT, PicPath TEXT);
-- One row for each time a file was beamed to a device; StatusCode 'OK, Final' marks a delivery.
CREATE TABLE OneFileBeam (SentBlueID TEXT, FileName TEXT, StatusCode TEXT);
