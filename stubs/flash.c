/*
 * Stand-in for the PIC32 USB cartridge reader and its DLL (PIC32USB.dll), which can't be had here.
 * This file: the JEDEC flash with a 256-byte hidden sector of the GB Memory (C2 89) and MBC6 (C2 81);
 * command sequences as README.md lists them.
 */
#include "cart.h"

enum { ARRAY, ID, HIDDEN_READ };

uint8_t flash_read(flash_t *f, uint32_t addr)
{
    switch (f->mode) {
    case ID: return (addr & 1) ? f->device : f->maker;
    case HIDDEN_READ: return f->hidden[addr & 0xFF];
    default: return f->data[addr % f->size];
    }
}

void flash_write(flash_t *f, uint32_t addr, uint8_t data)
{
    uint32_t a = addr & 0x7FF;
    if (f->state == 6) {                       /* A0: program one byte */
        f->data[addr % f->size] &= data;
        f->state = 0;
        return;
    }
    if (f->state == 7) {                       /* E0: program one byte of the hidden sector */
        f->hidden[addr & 0xFF] &= data;
        f->state = 0;
        return;
    }
    if (data == 0xF0) {                        /* reset to array read */
        f->mode = ARRAY;
        f->state = 0;
        return;
    }
    switch (f->state) {
    case 0: f->state = (data == 0xAA && a == 0x555) ? 1 : 0; return;
    case 1: f->state = (data == 0x55 && a == 0x2AA) ? 2 : 0; return;
    case 2:
        f->state = 0;
        if (a != 0x555) return;
        if (data == 0x90) f->mode = ID;
        else if (data == 0x77) f->mode = HIDDEN_READ;
        else if (data == 0xE0) f->state = 7;
        else if (data == 0xA0) f->state = 6;
        else if (data == 0x80) f->state = 3;
        return;
    case 3: f->state = (data == 0xAA && a == 0x555) ? 4 : 0; return;
    case 4: f->state = (data == 0x55 && a == 0x2AA) ? 5 : 0; return;
    case 5:
        f->state = 0;
        if (data == 0x10 && a == 0x555) {
            for (size_t i = 0; i < f->size; i++) f->data[i] = 0xFF;
        } else if (data == 0x30) {
            uint32_t s = (addr % f->size) & ~0xFFFFu;
            for (uint32_t i = 0; i < 0x10000 && s + i < f->size; i++) f->data[s + i] = 0xFF;
        } else if (data == 0x60 && a == 0x555) {
            for (int i = 0; i < 256; i++) f->hidden[i] = 0xFF;
        }
        return;
    }
}
