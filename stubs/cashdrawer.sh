#!/usr/bin/env bash
# Stand-in for a cash drawer on a serial port: socat makes a pty, links it at the port name
# given (a /dev/ttyUSB name, so that SerialPort.GetPortNames lists it) and writes every byte
# the program sends to it into the file given, until it is stopped. The program opens the
# port with libmodemlines.so in LD_PRELOAD (see modemlines.c).
# Usage: stubs/cashdrawer.sh /dev/ttyUSB7 received.bin
exec socat -u PTY,link="$1",rawer OPEN:"$2",creat,trunc
