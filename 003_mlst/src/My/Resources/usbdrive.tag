usbdrive
